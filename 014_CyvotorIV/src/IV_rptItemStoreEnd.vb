' Collects filters for a report of item stock by store as of an end date, fills a temporary table
' through a stored procedure, and then opens the report. Load sets the default selector and option
' values. PrintClick builds a JS_MenuRun, saves each selector's choices under its SessionID, then
' calls RunSP. The report opens only if RunSP returns True.
Imports Cyvotor.Libs

Public Class IV_rptItemStoreEnd
    Dim _AP As New JS_APSetup
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_AccountSelect1.CFID = "AccountID" : CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        ' When iPri is above zero the quantity option is also locked against changes.
        If iPri > 0 Then optQty.IsChecked = True : optQty.EnableChk = False
        optGroup.Value = 3
        optQty.Enable2 = _AP.IsVolQty : optQty.IsChecked = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' A checked quantity option shifts the value by two, so a value of 1 gives iOption 3.
            .iOption = IIf(optQty.IsChecked, optQty.Value + 2, optQty.Value)
            ' With optGroup 3 and iOption 3 the ID becomes MenuID followed by ".33".
            .ReportID = MenuID & "." & optGroup.Value.ToString & .iOption.ToString
            .ModuleID = "IV" : .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1 : .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1 : .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .Year1 = optGroup.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Reads the table whose name is built from JS_OutputName, which RunSP also passes to
            ' the procedure.
            .SQL = "SELECT * FROM [" & "z" & JS_OutputName & "_IV_tmpItemStoreEnd]"
        End With
        ' Any failed save stops here, before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then Call FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SSCommand As New SqlClient.SqlCommand
        Dim SSConnection As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            SSConnection.Open()
            With SSCommand
                ' A timeout of 0 lets the procedure run without a time limit.
                .Connection = SSConnection : .CommandTimeout = 0 : .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptItemStoreEnd"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' Year1 holds the grouping choice, and only Date2 is sent as the end date.
                .Parameters.AddWithValue("@iGroup", _FR.Year1)
                .Parameters.AddWithValue("@iDetail", 0)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            ' Returning False keeps the caller from opening the report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Return False
        Finally
            SSConnection.Close()
            SSConnection.Dispose()
            SSCommand.Dispose()
        End Try
    End Function
End Class
