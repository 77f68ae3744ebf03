' Runs one stored-procedure post for a chosen period, branch and department, with two checkbox
' flags, inside a single SQL transaction. The action bar's EditClick drives it: Run executes and
' commits, and only its True result lets the audit entry and success alert follow.
Imports Cyvotor.Libs
Public Class HT_frmTimeMaster
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        AP_BranchList1.Data("")
        AP_DepartmentList1.Data("")
        JS_ActionBar1.Status = 1
        JS_ActionBar1.CanEdit = True
    End Sub

    Private Function Run() As Boolean
        Run = False
        Dim SQLCnn As New System.Data.SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim SQLCmd As New System.Data.SqlClient.SqlCommand
        Dim tnx As System.Data.SqlClient.SqlTransaction
        Try
            SQLCnn.Open()
            tnx = SQLCnn.BeginTransaction("A")
            With SQLCmd
                .Connection = SQLCnn
                ' Zero removes the command time limit, so a long post is never cut off by the
                ' client.
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_spTimeMaster_Post"
                .Parameters.AddWithValue("@PeriodID", AP_PeriodDate1.PeriodID1)
                .Parameters.AddWithValue("@BranchID", AP_BranchList1.Text)
                .Parameters.AddWithValue("@DepartmentID", AP_DepartmentList1.Text)
                .Parameters.AddWithValue("@IsPriceUpdate", chkIsPriceUpdate.Checked)
                .Parameters.AddWithValue("@IsRateUpdate", chkIsRateUpdate.Checked)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            Run = True
        Catch ex As Exception
            Try
                ' Rollback is guarded because it can throw too, for instance when Open failed and
                ' tnx was never assigned; swallowing it keeps the original error for the user.
                tnx.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLCnn.Close()
            SQLCnn.Dispose()
            SQLCmd.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' On failure Run has already shown the error, so nothing more happens here.
        If Run() Then
            JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1, 0D)
            JS_sShowAlert("Đã thực hiện Cập nhật công thành công.", "Thông báo")
        End If
    End Sub
End Class
