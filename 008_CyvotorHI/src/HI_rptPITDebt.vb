' Builds a personal income tax debt report for the HI module. On load it fills the period and
' employee pickers and turns on printing. On print it collects the chosen filters into a
' JS_MenuRun, saves the branch and department selections under the run's RowID, and runs the
' HI_rptPITDebt stored procedure. It then opens the report, which reads the table named from
' JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Public Class HI_rptPITDebt
    Private Sub HI_rptPITDebt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_Period1.Data("")
        HR_EmployeeList1.Data("")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

#Region "Print"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun()
        With _FR
            .ReportID = MenuID
            .ModuleID = "HI"
            .RowID = RowID
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = Me.CanPrt
            ' The table name uses the same JS_OutputName that RunSP passes as @OutputName, so the
            ' report reads what the procedure just wrote.
            .SQL = "SELECT * FROM dbo.[z" & JS_OutputName & "_HI_tmpPITDebt]"

        End With

        ' If either selection fails to save, the method stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub

        ' The report opens only when RunSP returns True.
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        'Thuc hien lenh sql
        Dim _sql As New SqlClient.SqlCommand
        Dim _SQLConnection As New SqlClient.SqlConnection(AP_Code.CNN)

        Try
            _SQLConnection.Open()
            With _sql
                .Connection = _SQLConnection
                .CommandTimeout = 0         ' ko gioi han thoi gian thuc hien 
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure      'loai lenh
                .CommandText = "HI_rptPITDebt"      'tên SP 

                ' RowID is the same key the branch and department selections were saved under.
                .Parameters.AddWithValue("@SessionID", _FR.RowID)

                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True

        Catch ex As Exception
            ' After showing the error the function returns False, so no report is shown.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _SQLConnection.Close()
            _SQLConnection.Dispose()
            _sql.Dispose()
        End Try
    End Function
#End Region
End Class
