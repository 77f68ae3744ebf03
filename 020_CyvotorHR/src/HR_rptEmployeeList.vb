' Produces an employee list report. Loading the form prepares the period and employee pickers and
' turns on printing. Printing fills a JS_MenuRun with the filters and report identity, then saves
' the branch, department and job title selections under the run's RowID. Next it runs a stored
' procedure that builds a per-output temporary table. Only if that succeeds does the run go to the
' report viewer, which reads the table through the SQL it was given.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class HR_rptEmployeeList
    Private Sub HR_rptEmployeeList_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .RowID = Me.RowID
            ' SessionID reuses RowID, the same key used for the saved selections and for
            ' @SessionID.
            .SessionID = Me.RowID
            .ReportID = Me.MenuID
            .ModuleID = "HR"

            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .JobTitleID = HR_JobTitleSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text

            ' The table name must use the same JS_OutputName that is passed as @OutputName, or the
            ' report reads the wrong table.
            .SQL = "SELECT * FROM dbo.[z" & JS_OutputName & "_HR_tmpEmployeeList]"
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & HR_JobTitleSelect1.TextSelected & HR_EmployeeList1.TextSelected

            .CanPrt = CanPrt
        End With

        ' If any selection fails to save, printing stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Return
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Return
        If Not HR_JobTitleSelect1.Save(_FR.RowID) Then Return

        If RunSP(_FR) Then
            Call MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(_FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim SQLCommand As New SqlCommand
        Dim SQLConnect As New SqlConnection(AP_Code.CNN())

        Try
            SQLConnect.Open()
            With SQLCommand
                .Connection = SQLConnect
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeeList"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            ' On any error the message is shown and False is returned; Finally still closes the
            ' connection.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLCommand.Dispose()
        End Try

        Return bRunSP
    End Function
End Class
