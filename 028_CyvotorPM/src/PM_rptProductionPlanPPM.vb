''' <summary>
''' Collects production-plan report filters and passes them to a report runner. Loading fills the
''' period, object, item and user pickers and enables printing. Printing copies the filter values
''' into a JS_MenuRun keyed by RowID, saves the branch and item-group selections under that session,
''' and opens the report only when PM_ContextMenu.RunPPM returns True.
''' </summary>
Public Class PM_rptProductionPlanPPM
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        AP_UserList1.Data("(IsGroup=0)")
        AP_UserList2.Data("(IsGroup=0)")

        Status = 1
        JS_ActionBar1.PrintEnable = True
        optReport.Value = 2


    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim myMenu As New Libs.JS_MenuRun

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

            .ItemID = CF_ItemList1.Text
            .iOption = optReport.Value
            ' The selected-text captions of all six pickers are joined in this fixed order, with
            ' no separator added here.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
        End With

        ' If either the branch or the item-group selection fails to save under the session,
        ' printing stops before the report runs.
        If Not AP_BranchSelect1.Save(myMenu.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(myMenu.SessionID) Then Exit Sub
        Dim fContent As New PM_ContextMenu
        If fContent.RunPPM(myMenu) Then
            FR.MenuFR.JS_MenuFR(myMenu)
        End If
    End Sub

    Private Sub optReport_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles optReport.ValueChanged
        ' The period picker is enabled only for options 1 and 4; for example, the load default of
        ' 2 leaves it disabled.
        AP_PeriodDate1.Enabled = IIf(New Byte() {1, 4}.Contains(optReport.Value), True, False)
    End Sub

End Class
