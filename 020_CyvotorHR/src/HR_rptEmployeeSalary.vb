' Builds and prints an employee salary report from a chosen period, branch, department and
' employee. On Print, the request is filled in, the branch and department pickers are saved under
' its row ID, and a stored procedure is run. Only if the procedure succeeds is the request passed
' to the report runner, which selects from the per-output table.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Data.SqlClient
Public Class HR_rptEmployeeSalary
   Private Sub HR_rptEmployeeSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      AP_PeriodDate1.Data("")
      HR_EmployeeList1.Data("")
      Status = 1
      JS_ActionBar1.PrintEnable = True
   End Sub

   Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
      Dim _FR As New JS_MenuRun
      With _FR
         .ReportID = "HRES"
         .ModuleID = "HR"
         .RowID = RowID
         .Date1 = AP_PeriodDate1.Date1
         .Date2 = AP_PeriodDate1.Date2
         .BranchID = AP_BranchSelect1.Text
         .DepartmentID = AP_DepartmentSelect1.Text
         .EmployeeID = HR_EmployeeList1.Text()
         ' The same output name is passed to the procedure as @OutputName.
         .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_HR_tmpEmployeeSalary]"
      End With
      ' If either Save returns False, the procedure and report are skipped.
      If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
      If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
      If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
   End Sub

   Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
      Dim Result As Boolean = False
      Dim Cmd As New SqlCommand
      Dim Cnn As SqlConnection = Nothing
      Try
         Cnn = New SqlConnection(Common.AP_Code.CNN)
         Cnn.Open()
         With Cmd
            .Connection = Cnn
            ' A timeout of zero lets the procedure run without time limit.
            .CommandTimeout = 0
            .Parameters.Clear()
            .CommandType = CommandType.StoredProcedure
            .CommandText = "HR_rptEmployeeSalary"
            .Parameters.AddWithValue("@SessionID", _FR.RowID)
            .Parameters.AddWithValue("@Date1", _FR.Date1)
            .Parameters.AddWithValue("@Date2", _FR.Date2)
            .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
            .Parameters.AddWithValue("@SalaryRowID", "")
            .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
            .ExecuteNonQuery()
         End With
         ' This is reached only if ExecuteNonQuery did not throw; an exception shows its message
         ' and leaves Result False.
         Result = True
      Catch ex As Exception
         JS_sErrShow(ex.Message, "Thông báo lỗi ...")
      Finally
         ' On a single-line If, both statements after Then are conditional.
         If Cnn IsNot Nothing Then Cnn.Close() : Cnn.Dispose()
         Cmd.Dispose()
      End Try
      Return Result
   End Function
End Class
