Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient

''' <summary>
''' Saves the branch and department choices, runs HP_rptSalaryDebt for the first selected period
''' and, on success, opens the report through MenuFR on the table named in .SQL.
''' </summary>
Public Class HP_rptSalaryDebt
    Private Sub HP_rptSalaryDebt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "HP"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            ' The table name uses the JS_OutputName that is also passed as @OutputName, which
            ' pairs the report query with this procedure run.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HP_tmpSalaryDebt]"
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
        End With
        ' The procedure reads the branch and department choices saved under RowID (@SessionID).
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns True only after ExecuteNonQuery finishes without an exception. Failures are reported
    ''' with JS_sErrShow and return False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A value of 0 means no command timeout, so the client never cuts off a long run.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptSalaryDebt"
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                ' RowID is the session under which the branch and department choices were just
                ' saved.
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
