' Collects a year range, branch, department, employee and report option, then prints through
' Vacation. Load bounds both year pickers above the HR setup's VLYearBal and fills the employee
' list; the print click packs the choices into a JS_MenuRun, saves the branch and department
' selections under RowID, then prints.
Imports Cyvotor.Libs

Public Class HT_rptVacationLicense
    Private Sub HT_rptVacationLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _HRSetup As New JS_HRSetup
        With nudYear1
            .ThousandsSeparator = False
            .DecimalPlaces = 0
            ' A minimum one above VLYearBal blocks earlier years, so VLYearBal 2020 gives a
            ' minimum of 2021.
            .Minimum = _HRSetup.VLYearBal + 1
            .Maximum = 2050
        End With
        With nudYear2
            .ThousandsSeparator = False
            .DecimalPlaces = 0
            .Minimum = _HRSetup.VLYearBal + 1
            .Maximum = 2050
        End With

        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = CanPrt
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        'xu ly in
        Dim _JS_MenuRun As New JS_MenuRun
        With _JS_MenuRun
            ' Option 2 under MenuID "M" gives report id "M.2".
            .ReportID = MenuID & "." & AP_Option21.Value.ToString
            .ModuleID = "HT"
            .RowID = RowID
            .Year1 = CInt(nudYear1.Value)
            .Year2 = CInt(nudYear2.Value)
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .iOption = AP_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & HR_EmployeeList1.TextSelected
            .CanPrt = CanPrt
        End With

        ' A failed save of either selection ends the click before anything prints.
        If Not AP_BranchSelect1.Save(_JS_MenuRun.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_JS_MenuRun.RowID) Then Exit Sub

        Dim myVacation As New Vacation
        myVacation.Print(_JS_MenuRun)

    End Sub

End Class
