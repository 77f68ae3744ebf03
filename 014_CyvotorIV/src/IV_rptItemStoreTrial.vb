' Report form that collects period, branch, account, store, item group and item filters and runs
' the stored procedure IV_rptItemStoreTrial, which writes to an output table named from
' JS_OutputName. It then passes a JS_MenuRun describing that table to MenuFR.JS_MenuFR for viewing
' or printing. Me_Load sets the initial option values. The print handler must save the selectors
' under the form's RowID session before calling RunSP, and the same session ID is passed to the
' procedure. optTrans decides whether the store selector and grouping option stay editable.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Public Class IV_rptItemStoreTrial
    ''' <summary>
    ''' Used only to ask IsVolQty, which decides whether the second quantity option is enabled.
    ''' </summary>
    Private _AP As JS_APSetup = New JS_APSetup

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Nạp dữ liệu ban đầu
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"

        Status = 1
        ' Nạp thanh ActionBar
        JS_ActionBar1.PrintEnable = True
        ' A positive iPri locks the quantity checkbox in its checked state.
        If iPri > 0 Then
            optQty.IsChecked = True
            optQty.EnableChk = False
        End If
        optGroup.Value = 3
        optQty.Enable2 = _AP.IsVolQty()
        optQty.IsChecked = True

    End Sub
    ' Phát sinh sự kiện khi kích xem/in báo cáo
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As JS_MenuRun = New JS_MenuRun
        With _FR
            ' The checkbox shifts the option by 2, so Value 1 checked gives 3; with optGroup 3 the
            ' ReportID ends in ".33".
            .iOption = IIf(optQty.IsChecked, optQty.Value + 2, optQty.Value)
            .ReportID = MenuID & "." & optGroup.Value.ToString & .iOption.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2               ' Lấy dữ liệu trên form 
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            ' Year1 and Year2 carry the optGroup and optTrans values here, not years.
            .Year1 = optGroup.Value
            .Year2 = optTrans.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt

            ' The same JS_OutputName is passed to the procedure as @OutputName, so this query
            ' reads the table that RunSP fills.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpItemStoreTrial]" ' Name table của Export
        End With

        ' Chuyển sang file xem để download ra lưu trữ hay in
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        ' The viewer opens only when the procedure call succeeded.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)

    End Sub

    ' run store
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim Result As Boolean = False
        Dim MyCommand As New SqlCommand
        Dim MyConnect As New SqlConnection(AP_Code.CNN)

        Try
            MyConnect.Open()
            With MyCommand
                .Connection = MyConnect
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptItemStoreTrial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' IsIT is True only when optTrans is 1.
                .Parameters.AddWithValue("@IsIT", IIf(_FR.Year2 = 1, True, False))
                .Parameters.AddWithValue("@iDetail", 0)
                .Parameters.AddWithValue("@iGroup", _FR.Year1)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only after ExecuteNonQuery returns; any exception shows its message and
            ' leaves the result False.
            Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure, so the connection is closed and disposed on every
            ' path.
            MyConnect.Close()
            MyConnect.Dispose()
            MyCommand.Dispose()

        End Try
        Return Result
    End Function
   
    Private Sub JS_Option21_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles optTrans.ValueChanged
        If optTrans.Value = 1 Then
            CF_StoreSelect1.Enabled = True
            optGroup.Enabled = True
        Else
            ' Any value other than 1 resets the store selector and grouping to 1 and locks them,
            ' so the ReportID then uses group 1.
            CF_StoreSelect1.Enabled = False
            CF_StoreSelect1.Value = 1
            optGroup.Value = 1
            optGroup.Enabled = False

        End If


    End Sub
End Class
