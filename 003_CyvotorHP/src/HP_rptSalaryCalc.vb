' Builds a salary calculation report. On load it fills the period and employee pickers and enables
' printing. On print it collects the chosen period, branch, department, employee and option into a
' JS_MenuRun and saves the branch and department selections under its RowID. It then runs the
' HP_rptSalaryCalc procedure to fill an output table, and hands the JS_MenuRun to MenuFR to show
' the report. Any step returning False stops the print.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class HP_rptSalaryCalc
    Inherits JS_Form
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data()
        HR_EmployeeList1.Data()
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' Appending the option value gives each option its own report ID.
            .ReportID = Me.MenuID & AP_Option21.Value
            .ModuleID = "HP"
            .RowID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .iOption = AP_Option21.Value
            ' Reads the table named from JS_OutputName, the same name passed to the procedure as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HP_tmpSalaryCalc]"
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub
        If RunSP(_FR) = False Then Exit Sub
        MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets the command run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptSalaryCalc"
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                ' The RowID passed here as @SessionID is the same key the branch and department
                ' selections were saved under.
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Only reached after ExecuteNonQuery succeeds. Any exception shows its message and
            ' leaves False, which stops the print.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

End Class
