Imports Cyvotor.Libs
''' <summary>
''' Time Check [TZU9]: runs SPName over the period, branches and departments chosen, in one
''' transaction, as HT_frmTimeMaster runs the time master.
''' </summary>
Public Class HT_frmTimeCheck
    ''' <summary>
    ''' HT_frmTimeSheetCheck replaces this in its constructor, so the same run posts through another
    ''' procedure with the same three parameters.
    ''' </summary>
    Protected SPName As String = "HT_spTimeCheck_Post"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        AP_BranchList1.Data("")
        AP_DepartmentList1.Data("")
        ' Status 1 with CanEdit set turns the Edit button into the run button.
        JS_ActionBar1.Status = 1
        JS_ActionBar1.CanEdit = True
    End Sub

    ''' <summary>
    ''' Returns True only when the procedure ran and the transaction committed. Any exception rolls
    ''' back, shows the message and returns False.
    ''' </summary>
    Private Function Run() As Boolean
        Run = False
        Dim SQLCnn As New System.Data.SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim SQLCmd As New System.Data.SqlClient.SqlCommand
        Dim tnx As System.Data.SqlClient.SqlTransaction = Nothing
        Try
            SQLCnn.Open()
            ' The procedure runs inside one transaction on its own connection, so its work is
            ' committed or rolled back as a whole.
            tnx = SQLCnn.BeginTransaction("A")
            With SQLCmd
                .Connection = SQLCnn
                ' Zero means no client timeout, so a long posting is not cut off.
                .CommandTimeout = 0
                .Transaction = tnx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = SPName
                .Parameters.AddWithValue("@PeriodID", AP_PeriodDate1.PeriodID1)
                .Parameters.AddWithValue("@BranchID", AP_BranchList1.Text)
                .Parameters.AddWithValue("@DepartmentID", AP_DepartmentList1.Text)
                .ExecuteNonQuery()
            End With
            tnx.Commit()
            Run = True
        Catch ex As Exception
            ' Rollback can throw too; for example, tnx is still Nothing when Open failed. That
            ' error is swallowed so the original message is the one shown.
            Try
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
        ' The audit entry and the success alert come only after a commit.
        If Run() Then
            JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1, 0D)
            JS_sShowAlert("Đã thực hiện thành công.", "Thông báo")
        End If
    End Sub
End Class
