' Prints the employee quit report for a chosen period, branch, department and employee. On load,
' the form fills the period and employee pickers and enables Print. A print click gathers the
' filters into a JS_MenuRun and saves the branch and department choices under its RowID. It then
' runs a stored procedure, and opens the report only if that succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Imports Cyvotor.ALL


Public Class HR_rptEmployeeQuitNo
    Private Sub HR_rptEmployeeQuited_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

#Region "Print Function"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = "HREQ"
            .ModuleID = "HR"
            .RowID = RowID
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text

            ' The report reads a table named from JS_OutputName, the same value RunSP sends as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HR_tmpEmployeeQuitNo]"
        End With

        ' A failed save of either selection stops printing before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim result As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN())

        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero removes the timeout, so a long run is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeeQuitNo"
                ' Branch and department are not sent; they were saved under this same RowID.
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return result
    End Function
#End Region
End Class
