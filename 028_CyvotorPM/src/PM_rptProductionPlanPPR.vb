''' <summary>
''' Collects criteria for a production plan report. Loading fills the selection lists and sets the
''' report option to 2. Printing packs the period, branch, object, users and option into a
''' JS_MenuRun keyed by this form's RowID. Branch and item-group choices are saved under that
''' session ID first, and the report opens only if RunPPR returns true.
''' </summary>
Public Class PM_rptProductionPlanPPR
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        AP_UserList1.Data("(IsGroup=0)")
        AP_UserList2.Data("(IsGroup=0)")
        Me.Status = 1

        JS_ActionBar1.PrintEnable = True

        optReport.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oV As New Cyvotor.Libs.JS_MenuRun
        With oV
            .ReportID = Me.MenuID
            .ModuleID = "PM"
            .SessionID = Me.RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ExecutorID = AP_UserList1.Text
            .CreatorID = AP_UserList2.Text
            .iOption = optReport.Value

            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + AP_UserList1.TextSelected + AP_UserList2.TextSelected + CF_ItemGrpSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        ' If either selection fails to save, printing stops before the report runs.
        If AP_BranchSelect1.Save(oV.SessionID) = False Then Return

        If CF_ItemGrpSelect1.SaveN(oV.SessionID) = False Then Return

        Dim mc As New PM_ContextMenu
        If mc.RunPPR(oV) Then
            FR.MenuFR.JS_MenuFR(oV)
        End If
    End Sub

    Private Sub optReport_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optReport.ValueChanged
        ' Only options 1 and 4 use the period, so choosing option 2 disables the period control.
        AP_PeriodDate1.Enabled = IIf(New Byte() {1, 4}.Contains(optReport.Value), True, False)
    End Sub
End Class
