' Posts payroll for one selected period. The form fills its period, branch and department pickers
' on load. The edit action checks the period, then runs a stored procedure inside a transaction,
' and logs and alerts only when it commits.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

Public Class HP_frmSalaryMaster_Post
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        AP_BranchList1.Data("")
        AP_DepartmentList1.Data("")
        Me.CanEdit = True
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        If Not BefRun() Then Exit Sub
        If Run() Then
            ' The audit entry records the period ID with a zero amount and is written only after a
            ' successful run.
            JS_sAuditLog(MenuID, "Execute", AP_PeriodDate1.PeriodID1, 0D)
            JS_sShowAlert("Đã thực hiện Tính lương thành công.", "Thông báo")
        End If
    End Sub

    Private Function BefRun() As Boolean
        ' Posting goes ahead only if the period picker's BefGet check returns True.
        BefRun = AP_PeriodDate1.BefGet
    End Function

    Private Function Run() As Boolean
        Dim bRuns As Boolean = False
        Dim cmd As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Dim tr As SqlTransaction
        Try
            CNN.Open()
            tr = CNN.BeginTransaction("A")
            With cmd
                .Connection = CNN
                ' Zero removes the command time limit, so a long posting run is not cut off.
                .CommandTimeout = 0
                .Transaction = tr
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_spSalaryMaster_Post"
                .Parameters.AddWithValue("@PeriodID", AP_PeriodDate1.PeriodID1)
                .ExecuteNonQuery()
            End With
            tr.Commit()
            bRuns = True
        Catch ex As Exception
            Try
                ' A failed rollback is ignored so the original error is still reported.
                tr.Rollback()
            Catch ex2 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            cmd.Dispose()
        End Try
        ' False unless the commit completed.
        Return bRuns
    End Function
End Class
