' Prints a report: the print handler packs report settings and branch and department filters into
' a JS_MenuRun, saves both filter selections under its RowID, runs the HR_rptEmployeeUnion stored
' procedure, and opens the report viewer only if that run succeeds. The viewer's SQL reads a table
' whose name embeds JS_OutputName, the same value passed to the procedure.
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common

Public Class HR_rptEmployeeUnion
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

#Region "Print"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            ' The chosen option picks the report variant, so option value 2 gives a ReportID of
            ' MenuID followed by ".2".
            .ReportID = MenuID & "." & JS_Option21.Value
            .ModuleID = "HR"
            .RowID = RowID
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .iOption = JS_Option21.Value
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_HR_tmpEmployeeUnion]"
        End With
        'Việc 1 lưu chi nhánh theo rowid
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        'Việc 2: Lưu bộ phận
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
        If RunSP(_FR) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim Result As Boolean = False
        Dim CMD As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With CMD
                .Connection = CNN
                ' Zero removes the command timeout, so the client never cuts off a long report
                ' run.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_rptEmployeeUnion"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only when ExecuteNonQuery does not throw; after any exception Result stays
            ' False once the message is shown.
            Result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection is always released.
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
        Return Result
    End Function
#End Region

End Class
