' Sets up a report form for an account ledger. Print packs the period, branch, account and option
' choices into a JS_MenuRun. It then saves the branch and account choices under the session ID,
' runs RunSP14, and opens the report only if RunSP14 returns True.
Imports Cyvotor.Libs.Common, Cyvotor.Libs
Imports Cyvotor.ALL

Public Class GJ_rptAccountLedger
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim MyMenuRun As New JS_MenuRun
        With MyMenuRun
            ' The selected option picks the report variant. For example, menu ID "M" with option 2
            ' gives "M.2".
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "GJ"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected
            .CanPrt = CanPrt
            ' The report reads from a table named by JS_OutputName, wrapped as
            ' [z<name>_GJ_tmpAccountLedger].
            .SQL = "SELECT * FROM " & "[z" & JS_OutputName & "_GJ_tmpAccountLedger]"
        End With
        ' If either selection fails to save, printing stops before RunSP14 runs.
        If AP_BranchSelect1.Save(MyMenuRun.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(MyMenuRun.SessionID) = False Then Exit Sub
        Dim My_GJ_CMN As New GJ_ContextMenu
        If My_GJ_CMN.RunSP14(MyMenuRun) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(MyMenuRun)
        End If
    End Sub
End Class
