' Print flow for a salary-difference report. Print validates the period, the branch and department
' choices and the income-type ticks, then saves the branch and department selections under the
' run's RowID. It then runs the HP_rptSalaryDiff stored procedure, which fills a temp table named
' from the output name, and passes the settings to the report runner, which reads that table. Load
' only primes the pickers and enables Print.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class HP_rptSalaryDiff

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.AP_PeriodDate1.Data("")
        Me.HR_EmployeeList1.Data("")
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        If Not BefExec() Then Exit Sub
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .RowID = Me.RowID
            ' Appends the compared option's value, so each option value yields a separate report
            ' id.
            .ReportID = Me.MenuID & "." & optCompared.Value.ToString
            .ModuleID = "HP"
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1
            .PeriodID2 = Me.AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1
            .Date2 = Me.AP_PeriodDate1.Date2
            .BranchID = Me.AP_BranchSelect1.Text
            .DepartmentID = Me.AP_DepartmentSelect1.Text
            .EmployeeID = Me.HR_EmployeeList1.Text
            ' The table name must use the same output name passed as @OutputName, or the report
            ' reads a different table than the one filled.
            .SQL = "SELECT * FROM [z" + Common.JS_OutputName + "_HP_tmpSalaryDiff]"
            .OptionText = Me.AP_BranchSelect1.TextSelected + Me.AP_DepartmentSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        ' Saves run only after BefExec's BefSave checks pass; a failed save stops before the
        ' procedure runs.
        If Not Me.AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not Me.AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
        '
        If Me.RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim comm As New SqlClient.SqlCommand
        Dim oCnn As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Try
            oCnn.Open()
            With comm
                .Connection = oCnn
                ' A timeout of zero lets the procedure run without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptSalaryDiff"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                ' Only the first period id reaches the procedure; the second period and dates go
                ' only to the report runner.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iShift", optShift.Value)
                .Parameters.AddWithValue("@IsOH", chkIsOH.Checked)
                .Parameters.AddWithValue("@IsOT", chkIsOT.Checked)
                .Parameters.AddWithValue("@IsON", chkIsON.Checked)
                .Parameters.AddWithValue("@IsOW", chkIsOW.Checked)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Set only when ExecuteNonQuery returns without throwing.
            RunSP = True
        Catch ex As Exception
            ' The error is shown and False is returned, so no report opens.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, releasing the connection and command.
            oCnn.Close()
            oCnn.Dispose()
            comm.Dispose()
        End Try
    End Function

    Private Function BefExec() As Boolean
        BefExec = False
        If Not Me.AP_PeriodDate1.BefGet Then Exit Function
        If Not Me.AP_BranchSelect1.BefSave() Then Exit Function
        If Not Me.AP_DepartmentSelect1.BefSave() Then Exit Function
        ' Ticking any one of the four income types is enough.
        If Me.chkIsOH.Checked Then Return True
        If Me.chkIsOT.Checked Then Return True
        If Me.chkIsON.Checked Then Return True
        If Me.chkIsOW.Checked Then Return True
        ' Reached only when no income type is ticked: shows a message and returns False.
        JS_ActionBar1.Msg("Anh/Chị phải Tick chọn ít nhất 1 loại Thu nhập.")
        BefExec = False
    End Function
End Class
