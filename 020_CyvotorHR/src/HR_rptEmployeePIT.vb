' Drives a printable HR report of employee PIT. The print handler describes the run in a
' JS_MenuRun and saves the branch and department picks under its RowID. It then runs the
' HR_rptEmployeePIT stored procedure with that RowID, and only if the procedure succeeds does it
' show the report, which reads its rows from the table named in the run's SQL.
#Region " Imports "

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR

#End Region

Public Class HR_rptEmployeePIT
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = (1)
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID joins the menu ID and the chosen option, so each option can select its
            ' own layout.
            .ReportID = MenuID & "." & JS_Option21.Value
            .ModuleID = "HR"

            .RowID = RowID
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .OptionText = Me.AP_BranchSelect1.TextSelected & Me.AP_DepartmentSelect1.TextSelected
            .iOption = Me.JS_Option21.Value

            .CanPrt = Me.CanPrt
            ' Doubling "]" keeps the output name inside the bracketed identifier, for example
            ' "A]B" gives [zA]]B_HR_tmpEmployeePIT].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_HR_tmpEmployeePIT]"
        End With

        ' Either failed save stops the print before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub

        If RunSP(_FR) Then JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With cmd
                .Connection = CNN
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeePIT"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only when execution did not throw; any exception is shown instead
            ' and the function returns False.
            RunSP = True
        Catch ex As Exception : JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally : CNN.Close() : CNN.Dispose() : cmd.Dispose() : End Try
    End Function

End Class
