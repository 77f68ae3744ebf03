' Collects period, branch, department, employee and report-option choices, then passes them to
' ItemPrivate for printing. Print packs the choices into a JS_MenuRun, saves the branch and
' department selections under its session ID, and only then prints.
Imports Cyvotor.Libs
Public Class HT_rptItemPrivate
    Private Sub HT_rptItemPrivate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HR_EmployeeList1.Data("")
        AP_PeriodDate1.Data("")
        Status = 1
        ' Printing is enabled only when CanPrt allows it.
        JS_ActionBar1.PrintEnable = CanPrt
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim objMenuRun As New JS_MenuRun
        With objMenuRun
            ' Joins the menu ID and the option value: menu "HT05" with option 2 gives "HT05.2".
            .ReportID = MenuID & "." & AP_Option21.Value.ToString
            .ModuleID = "HT"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .iOption = AP_Option21.Value
            ' The three selected texts are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & HR_EmployeeList1.TextSelected
            .CanPrt = CanPrt
        End With
        ' If either Save returns False, the handler exits and no report is printed.
        If AP_BranchSelect1.Save(objMenuRun.SessionID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(objMenuRun.SessionID) = False Then Exit Sub
        Dim objItem As New ItemPrivate
        objItem.Print(objMenuRun)
    End Sub

End Class
