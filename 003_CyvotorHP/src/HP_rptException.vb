''' <summary>
''' Loads the period, employee and allowance pickers and enables printing. On print, it copies the
''' chosen filters into a JS_MenuRun, saves the branch and department selections under that run's
''' RowID, and passes the run to an HP_Exception to print.
''' </summary>
Public Class HP_rptException

    Private Sub HP_rptException_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        ' Only the allowance list gets a filter; the other pickers load with an empty one.
        HR_Allowance1.Data("(PrintID='BL')")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim JS_MenuRun As New Cyvotor.Libs.JS_MenuRun
        With JS_MenuRun
            ' The report variant is picked by appending the option value to MenuID.
            .ReportID = MenuID & AP_Option21.Value.ToString
            .ModuleID = "HP"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .EntryID = HR_Allowance1.Text
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .iOption = AP_Option21.Value
            .CanPrt = CanPrt
        End With
        ' Printing goes ahead only if both selections save; OrElse skips the department save once
        ' the branch save fails.
        If Not AP_BranchSelect1.Save(JS_MenuRun.RowID) OrElse Not AP_DepartmentSelect1.Save(JS_MenuRun.RowID) Then
            Exit Sub
        End If
        Dim _HP_Exception As New HP_Exception
        _HP_Exception.Print(JS_MenuRun)
        _HP_Exception.Dispose()

    End Sub

End Class
