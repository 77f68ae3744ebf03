' Prints the employee insurance report. The print click builds a report request from the chosen
' option, branch and department, and saves both picker selections under the request's RowID. It
' then runs a stored procedure that fills a temp table and hands the request to the report runner.
' The report's SELECT reads a table whose name includes JS_OutputName, the same value the
' procedure receives, so the two names match.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR

Public Class HR_rptEmployeeInsur

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = JS_eStatus.Edit
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID & "." & JS_Option21.Value
            .ModuleID = "HR"
            .RowID = RowID
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .OptionText = AP_BranchSelect1.TextSelected + AP_DepartmentSelect1.TextSelected
            .iOption = JS_Option21.Value
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HR_tmpEmployeeInsur]"
        End With
        ' If either save fails, printing stops before the procedure runs.
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub
        If RunSP(_FR) Then JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmd As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeeInsur"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' On error the message is shown and False is returned, so no report opens; Finally
            ' still closes the connection.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
    End Function

End Class
