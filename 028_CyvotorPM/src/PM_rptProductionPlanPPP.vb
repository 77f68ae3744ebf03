''' <summary>
''' Sets up and launches the production plan report. On load it fills the period, object and two
''' user pickers and defaults the report option to 2. Printing packs the choices into a JS_MenuRun,
''' saves the branch and item-group selections under its SessionID, then runs RunPPP and opens the
''' result only if that returns True.
''' </summary>
Public Class PM_rptProductionPlanPPP
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        AP_UserList1.Data("(IsGroup=0)")
        AP_UserList2.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optReport.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim myMenu As New Cyvotor.Libs.JS_MenuRun
        With myMenu
            .ReportID = MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ExecutorID = AP_UserList1.Text
            .CreatorID = AP_UserList2.Text
            .iOption = optReport.Value
            ' The option text chains the display text of every picker, item groups included.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected
            .CanPrt = CanPrt
        End With
        ' Either save failing stops printing. Both run after myMenu is filled because they key on
        ' its SessionID.
        If Not AP_BranchSelect1.Save(myMenu.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(myMenu.SessionID) Then Exit Sub
        Dim myContextMenu As New Cyvotor.PM.PM_ContextMenu

        If myContextMenu.RunPPP(myMenu) Then Cyvotor.FR.MenuFR.JS_MenuFR(myMenu)

    End Sub

    Private Sub optReport_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles optReport.ValueChanged
        ' The period picker is enabled only for options 1 and 4; for example, option 2 disables
        ' it.
        AP_PeriodDate1.Enabled = IIf(New Byte() {1, 4}.Contains(optReport.Value), True, False)
    End Sub
End Class
