''' <summary>
''' Prepares and prints the production material report. On load the period and item pickers are
''' reset and printing is enabled. The print handler packs the period, dates, branch, item, options
''' and a query on the report's output table into one JS_MenuRun. Its SessionID keys the branch and
''' item-group selections saved before the run. The report opens only if both saves succeed and
''' RunPBO returns True.
''' </summary>
Public Class PM_rptProductionMaterialPBO
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        Status = 1

        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oRunMenu As New Libs.JS_MenuRun
        With oRunMenu
            .ReportID = MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text

            .IsChecked = grbOption2.IsChecked
            .iOption = grbOption1.Value
            .Year2 = grbOption2.Value    'In chi tiết hay tổng hợp
            .OptionText = AP_BranchSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected     'Điều kiện in
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_PM_tmpProductionMaterialPBO]"
        End With

        ' A failed save ends the click before PB_ContextMenu is created, so no report runs.
        If AP_BranchSelect1.Save(oRunMenu.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(oRunMenu.SessionID) = False Then Exit Sub

        Dim pBO As New PB_ContextMenu
        If pBO.RunPBO(oRunMenu) = True Then
            FR.MenuFR.JS_MenuFR(oRunMenu)
        End If
    End Sub

    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click, opt4.Click
        ' sender is typed Object, so Value and Checked are reached by late binding on whichever of
        ' opt1 to opt4 was clicked.
        grbOption1.Value = sender.Value
        sender.Checked = True

        'Không in kỳ kế toán khi chọn những mã NL quyết toán
        AP_PeriodDate1.Enabled = IIf(opt1.Checked = True Or opt4.Checked = True, True, False)
    End Sub
End Class
