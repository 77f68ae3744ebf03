''' <summary>
''' Collects report filters and prints a production material report: loading fills the period and
''' user pickers, and printing packs the chosen period, branch, user and option into a run request,
''' saves the branch choice, runs it, then shows the output.
''' </summary>
Public Class PM_rptProductionMaterialPBS
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        AP_PeriodDate1.Data("")
        ' Only entries with IsGroup=0 are listed.
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optReport.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim MnRun As Libs.JS_MenuRun
        Dim MnCtx As PB_ContextMenu
        MnRun = New Libs.JS_MenuRun

        With MnRun
            .ReportID = MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .CreatorID = AP_UserList1.Text


            .iOption = optReport.Value
            .OptionText = AP_BranchSelect1.TextSelected & AP_UserList1.TextSelected

            .CanPrt = CanPrt

            ' Reads a table named "z", the output name, then "_PM_tmpProductionMaterialPBS".
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_PM_tmpProductionMaterialPBS]"

        End With

        ' A failed save ends printing before the report runs.
        If Not AP_BranchSelect1.Save(MnRun.SessionID) Then
            Exit Sub
        End If

        MnCtx = New PB_ContextMenu
        ' The output is shown only when RunPBS returns True.
        If MnCtx.RunPBS(MnRun) Then
            FR.MenuFR.JS_MenuFR(MnRun)
        End If
    End Sub

    Private Sub optReport_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optReport.ValueChanged
        ' The period picker is enabled only for options 1 and 4, so option 2 disables it.
        AP_PeriodDate1.Enabled = IIf(optReport.Value = 1 Or optReport.Value = 4, True, False)
    End Sub

End Class
