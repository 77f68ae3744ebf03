''' <summary>
''' Birthday report form: loading sets up the period picker and enables printing, and clicking print
''' packs the period, dates, branch and department into a JS_MenuRun, saves both selections under
''' its RowID, and passes it to a BirthDay form to print.
''' </summary>
Public Class HR_rptEmployeeBirthDay
    Sub New()
        InitializeComponent()

    End Sub

    Private Sub HR_rptEmployeeBirthDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New Libs.JS_MenuRun
        With mMenuRun
            .ReportID = MenuID
            .ModuleID = "HR"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .iOption = 0
            ' The two selected texts are joined directly, with no separator between them.
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
            ' The table name embeds the output name, so an output name X reads from
            ' dbo.[zX_HR_tmpEmployeeBirthDay].
            .SQL = "SELECT * FROM dbo.[z" & Libs.Common.JS_OutputName & "_HR_tmpEmployeeBirthDay]"
        End With
        ' If either Save returns False, the method exits before printing, and a failed branch save
        ' also skips the department save.
        If Not AP_BranchSelect1.Save(mMenuRun.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(mMenuRun.RowID) Then Exit Sub

        Dim frm As New BirthDay
        frm.Print(mMenuRun)
    End Sub
End Class
