' Prints the employees-due-trial report. On load, the due date defaults to a week ahead and
' printing is enabled. On print, branch, department and the range from today to the due date go
' into a JS_MenuRun. Both selectors then save under its RowID, and HR.DueTrial prints only if both
' saves succeed.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class HR_rptEmployeeDueTrial
    Private Sub HR_rptEmployeeDueTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim HRSetup As New JS_HRSetup
        ' If today is the 1st, the default range runs from the 1st to the 8th.
        cldDueDate.Value = Today.AddDays(7)
        Me.Status = 1 : JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim M As New JS_MenuRun
        With M
            .ReportID = MenuID
            .ModuleID = "HR"
            .RowID = RowID
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .Date1 = Today
            .Date2 = cldDueDate.Value
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        ' If a save fails, nothing prints. The department save runs only after the branch save
        ' succeeds.
        If Not Me.AP_BranchSelect1.Save(M.RowID) Then
            Exit Sub
        End If
        If Not Me.AP_DepartmentSelect1.Save(M.RowID) Then
            Exit Sub
        End If

        Dim ss As New HR.DueTrial
        ss.Print(M)
    End Sub
End Class
