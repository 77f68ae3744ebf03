' Prints the inventory safety-stock report. On load, the form prepares the period, item and
' account pickers and enables printing. On print, it builds a JS_MenuRun from the option controls
' and saves the branch, account, store and item-group selections under the session ID. It then
' runs a stored procedure that fills an output table and opens the report over that table. optItem
' decides both which procedure runs and which table is read: the item variant or the group
' variant.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient

Public Class IV_rptSafetyStock

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '1. Accounting Period
        AP_PeriodDate1.Data("")

        '2. Item Select
        CF_ItemList1.Data(0)

        '3. account select
        CF_AccountSelect1.CFID = "AccountID"
        ' Limits the account picker to rows where IsInv=1.
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"

        '4. Enable
        Status = 1

        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim _FR As New JS_MenuRun

        With _FR
            ' Appends the four option values after MenuID, so options 1,2,1,0 give MenuID &
            ' ".1210", and each combination yields its own report ID.
            .ReportID = MenuID & "." & optOption.Value.ToString & optStore.Value.ToString & optItem.Value.ToString & optValue.Value.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            ' Year1 and Year2 carry the store and item options, not years; RunSP later maps Year1
            ' to @iStore.
            .Year1 = optStore.Value
            .Year2 = optItem.Value
            .iOption = optOption.Value

            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_StoreSelect1.TextSelected & _
                          CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected

            'Check Permission
            .CanPrt = CanPrt

            If optItem.Value = 1 Then
                .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_IV_tmpSafetyStockI]"
            Else
                .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_IV_tmpSafetyStockG]"
            End If
        End With

        'Save Before Print
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        ' Each save returns False on failure and aborts printing, so the procedure only runs once
        ' all four saves succeed.
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub

        ' The report opens only when RunSP returned True.
        If RunSP(_FR) = True Then FR.MenuFR.JS_MenuFR(_FR)

    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean

        Dim _Return As Boolean = False
        Dim mCommand As New SqlCommand
        Dim mConnect As New SqlConnection(AP_Code.CNN)

        Try
            mConnect.Open()
            With mCommand
                .Connection = mConnect
                ' A timeout of 0 lets the procedure run without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                If optItem.Value = 1 Then
                    .CommandText = "IV_rptSafetyStockI"
                Else
                    .CommandText = "IV_rptSafetyStockG"
                End If

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' A store option above 1 sends 3 and any other sends 1; for example, optStore 2
                ' gives 3, while 0 or 1 gives 1.
                .Parameters.AddWithValue("@iStore", IIf(_FR.Year1 > 1, 3, 1))
                .Parameters.AddWithValue("@iValue", optValue.Value)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()

            End With
            _Return = True
        Catch ex As Exception
            ' On error the message is shown and the function returns False; Finally still closes
            ' the connection.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mConnect.Close()
            mConnect.Dispose()
            mCommand.Dispose()
        End Try

        Return _Return

    End Function

End Class
