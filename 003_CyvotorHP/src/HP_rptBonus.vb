' Collects a period, branch, department, employee, allowance and report option on a form, then
' prints an allowance report through HP_Bonus. The branch and department selections are saved
' under RowID before printing, so the stored procedure can read them by session.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Public Class HP_rptBonus

    Private Sub HP_rptAllowance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_Period1.Data("")
        HR_EmployeeList1.Data("")
        ' Restricts the allowance list to entries with PrintID 'TG', the same value RunSP sends.
        HR_Allowance1.Data("(PrintID='TG')")

        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The option value is appended to MenuID, so option 1 produces MenuID + "1".
            .ReportID = MenuID & AP_Option21.Value.ToString
            .ModuleID = "HP"
            .RowID = RowID
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .EntryID = HR_Allowance1.Text
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .iOption = AP_Option21.Value
            .CanPrt = CanPrt
        End With
        ' If either selection fails to save, nothing is printed.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
        ' A temporary HP_Bonus is used only for its Print method and is disposed right after.
        Dim _Print As New HP_Bonus
        _Print.Print(_FR)
        _Print.Dispose()
    End Sub
End Class
