' Runs an inventory average report: it collects period, item, branch and option choices, saves the
' selection lists under the form's session ID, runs a stored procedure, then opens the report over
' the table that procedure filled. The print handler saves branch, item group, inventory accounts
' and stores in that order and stops at the first failed save. The report opens only if RunSP
' returns True.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Public Class IV_rptInventoryAVG

    Dim _AP As New JS_APSetup
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
        ' The quantity option is usable only when the setup's IsVolQty is true.
        optQty.Enable2 = _AP.IsVolQty
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        Dim _Account As CF_AccountSelect
        Dim _Store As CF_StoreSelect

        With _FR
            .iOption = optQty.Value
            ' The option value picks the report, e.g. menu ID "M" with option 1 gives "M.1".
            .ReportID = MenuID & "." & .iOption.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .ItemID = CF_ItemList1.Text
            .IsChecked = optQty.IsChecked
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            ' This table name and the @OutputName parameter both come from JS_OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpInventoryAVG]"
        End With
        _Account = New CF_AccountSelect
        _Store = New CF_StoreSelect
        ' Each Save stores its selections under the session ID for the procedure to read.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        With _Account
            .CFID = "AccountID"
            .SQLFillter = "(IsInv=1)"
            If Not .Save(_FR.SessionID) Then Exit Sub
        End With
        If Not _Store.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        'Run table 
        RunSP = False
        Dim nnn As New SqlCommand, CNN As New SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With nnn
                .Connection = CNN
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_rptInventoryAVG"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                ' The option's checked state is passed as @IsBranch.
                .Parameters.AddWithValue("@IsBranch", _FR.IsChecked)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            ' After an error the function returns False, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This block still runs after Return True, so the connection is closed either way.
            CNN.Close()
            CNN.Dispose()
            nnn.Dispose()
        End Try
    End Function
    Private Sub JS_Option2Check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optQty.CheckedChanged
        ' Branch selection is enabled only while the option is checked.
        AP_BranchSelect1.Enabled = optQty.IsChecked
    End Sub
End Class
