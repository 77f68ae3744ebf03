' A report-options form for allowances: on load it fills the period, employee and allowance
' pickers, leaving out allowances whose PrintID is 'BL', and enables printing. On print it copies
' every selection into a JS_MenuRun, saves the branch and department selections under that run's
' RowID, and only then prints an HP_Allowance report.
Imports Cyvotor.Libs

Public Class HP_rptAllowance
#Region "Form Control"
    Private Sub HP_rptAllowance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        HR_Allowance1.Data("(PrintID<>'BL')")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region "Printing"
    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oMenuRun As JS_MenuRun = New JS_MenuRun()
        With oMenuRun
            ' The report chosen depends on the option control: a value of 2 appends "2" to MenuID.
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
        ' If either Save returns False, the handler stops before any report is created.
        If Not AP_BranchSelect1.Save(oMenuRun.RowID) Then
            Exit Sub
        End If
        If Not AP_DepartmentSelect1.Save(oMenuRun.RowID) Then
            Exit Sub
        End If

        Dim oRpt As HP_Allowance
        oRpt = New HP_Allowance()
        oRpt.Print(oMenuRun)
        ' Dispose is called as soon as Print returns.
        oRpt.Dispose()
    End Sub
#End Region
End Class
