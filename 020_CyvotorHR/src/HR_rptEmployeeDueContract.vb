' Prints the DueContract report for the range from today to a chosen due date. The print click
' builds a JS_MenuRun request from the branch, department and dates, saves both selections under
' its RowID, then passes it to DueContract.
Imports Cyvotor.Libs
Imports System.Windows.Forms
Public Class HR_rptEmployeeDueContract

    Private Sub HR_rptEmployeeDueContract_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Status = 1
        JS_ActionBar1.PrintEnable = True
        ' The due date defaults to one week after today.
        cldDueDate.Value = Today.AddDays(7)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim frm1 As JS_MenuRun = New JS_MenuRun
        With frm1
            .ReportID = MenuID
            .ModuleID = "HR"
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .Date1 = Today
            .Date2 = cldDueDate.Value
            ' The two selection texts are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
        End With
        ' If either selection fails to save, the report is not printed.
        If Not AP_BranchSelect1.Save(frm1.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(frm1.RowID) Then Exit Sub
        Dim frm As New DueContract
        frm.Print(frm1)
    End Sub

End Class
