' Prints a time summary report from the filters chosen on this form. On load it fills the employee
' list and period picker and enables printing by permission. Printing builds a JS_MenuRun from the
' filters and saves the branch, department and shift selections under the session ID. It then runs
' the HT_rptSumTime procedure and hands the run object to MenuFR. Each step must succeed before
' the next runs.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class HT_rptSumTime
    Inherits JS_Form
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.HR_EmployeeList1.Data("")
        Me.AP_Period1.Data("")
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = Me.CanPrt
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "HT"
            .SessionID = Me.RowID
            .PeriodID1 = Me.AP_Period1.PeriodID1
            .PeriodID2 = Me.AP_Period1.PeriodID2
            .Date1 = Me.AP_Period1.Date1
            .Date2 = Me.AP_Period1.Date2
            .BranchID = Me.AP_BranchSelect1.Text
            .DepartmentID = Me.AP_DepartmentSelect1.Text
            .EmployeeID = Me.HR_EmployeeList1.Text
            .iOption = Me.optFillter.Value
            .CanPrt = Me.CanPrt
            .OptionText = Me.AP_BranchSelect1.TextSelected & Me.AP_DepartmentSelect1.TextSelected & Me.HR_EmployeeList1.TextSelected
            ' The report reads a table whose name embeds JS_OutputName, the same value RunSP
            ' passes as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HT_tmpSumTime]"
        End With
        ' If any save fails, printing stops before the procedure runs.
        If (Not (Me.AP_BranchSelect1.Save(_FR.SessionID))) Then Exit Sub
        If (Not (Me.AP_DepartmentSelect1.Save(_FR.SessionID))) Then Exit Sub
        If (Not (Me.HC_ShiftSelect1.Save(_FR.SessionID))) Then Exit Sub
        If (Not RunSP(_FR)) Then Exit Sub
        MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cnn As New System.Data.SqlClient.SqlConnection(AP_Code.CNN())
        Dim Comm As New System.Data.SqlClient.SqlCommand
        Try
            cnn.Open()
            With Comm
                .Connection = cnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_rptSumTime"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only when ExecuteNonQuery returns; any exception shows its message
            ' and leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the call succeeded or failed.
            cnn.Close()
            cnn.Dispose()
            Comm.Dispose()
        End Try
    End Function
End Class
