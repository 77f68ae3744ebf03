' Gathers branch, department and due-date choices for a due-salary report. Load defaults the due
' date to a week ahead; print packs the choices into a JS_MenuRun, saves both selections, then
' hands it to DueSalary.
Imports Cyvotor.Libs

Public Class HR_rptEmployeeDueSalary
#Region " Function & sub "
    Private Sub HR_rptEmployeeDueSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A form loaded on the 1st defaults the due date to the 8th.
        cldDueDate.Value = Today.AddDays(7)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region " Event "
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim rpt As New JS_MenuRun
        With rpt
            .ReportID = Me.MenuID
            .ModuleID = "HR"
            .RowID = Me.RowID
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .Date1 = Today
            .Date2 = cldDueDate.Value
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        ' Printing stops if either selection fails to save under the run's RowID.
        If Not AP_BranchSelect1.Save(rpt.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(rpt.RowID) Then Exit Sub
        Dim rp As New DueSalary
        rp.Print(rpt)
    End Sub
#End Region

End Class
