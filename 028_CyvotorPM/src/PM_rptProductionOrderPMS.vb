''' <summary>
''' Report filter form for production orders: loading fills the selection lists and sets defaults,
''' and printing copies every selection into a JS_MenuRun. Printing then saves the branch and item
''' group choices under that run's session, calls PM_ContextMenu.RunPMS, and opens the report only
''' if that call succeeds. Ticking the filter option turns off the first date.
''' </summary>
Public Class PM_rptProductionOrderPMS
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        ' Both user lists get the same filter string; the first feeds ExecutorID and the second
        ' CreatorID when printing.
        AP_UserList1.Data("(IsGroup=0)")
        AP_UserList2.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optFillter.Value = 2
        optFillter.opt2.Location = New System.Drawing.Point(120, 20)
        optFillter.opt3.Location = New System.Drawing.Point(255, 20)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mRun As New Cyvotor.Libs.JS_MenuRun
        With mRun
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
            .IsChecked = optFillter.IsChecked
            .iOption = optFillter.Value
            ' The selected texts are joined in a fixed order, and this includes the item group,
            ' which has no ID field of its own.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & Cyvotor.Libs.Common.JS_OutputName & "_PM_tmpProductionPMS]"
        End With
        ' Both saves use the same SessionID. If either save fails, printing stops before anything
        ' runs.
        If Not AP_BranchSelect1.Save(mRun.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(mRun.SessionID) Then Exit Sub

        Dim frm As New PM_ContextMenu
        If frm.RunPMS(mRun) Then Cyvotor.FR.MenuFR.JS_MenuFR(mRun)
    End Sub

    Private Sub optFillter_CheckedChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles optFillter.CheckedChanged
        ' The first date can be edited only while the filter option is unchecked.
        AP_PeriodDate1.Date1Enabled = Not optFillter.IsChecked
    End Sub
End Class
