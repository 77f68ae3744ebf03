' Loads a top-items-by-store report form with default choices, then on Print gathers the filters
' into a JS_MenuRun request. The selection controls save their picks under the request's session
' ID before the IV_rptItemStoreTop stored procedure runs with that same ID. The report is opened
' only when every save and the procedure call succeed, and it reads a table whose name is built
' from JS_OutputName, the value also passed to the procedure.
Imports Cyvotor.Libs

Public Class IV_rptItemStoreTop
    Private _AP As Libs.JS_APSetup = New Libs.JS_APSetup
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = 1
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"

        JS_ActionBar1.PrintEnable = True

        optTop.Value = 1
        optValue.Value = 1
        optValue.Enable3 = _AP.IsVolQty
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID joins MenuID with the digits of both options, so MenuID "IV1" with
            ' optValue 1 and optTop 2 gives "IV1.12".
            .ReportID = MenuID & "." & optValue.Value.ToString & optTop.Value.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .iOption = optTop.Value
            ' Year1 and Year2 carry the value option and the top count into RunSP, which maps them
            ' to @iValue and @iTop.
            .Year1 = optValue.Value
            .Year2 = nudTop.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_IV_tmpItemStoreTop]"
        End With

        ' Each failed save ends the handler before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery completes; on an exception the message is shown and
        ' False is returned.
        RunSP = False
        Dim oCMD As New SqlClient.SqlCommand, oCNN As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Try
            oCNN.Open()
            With oCMD
                .Connection = oCNN
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptItemStoreTop"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iValue", _FR.Year1)
                .Parameters.AddWithValue("@iTop", _FR.Year2)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block releases the connection and command whether or not the call
            ' failed.
            oCNN.Close()
            oCNN.Dispose()
            oCMD.Dispose()
        End Try
    End Function
End Class
