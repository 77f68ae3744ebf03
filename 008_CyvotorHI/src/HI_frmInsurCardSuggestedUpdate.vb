' Loads the detail rows for the current RowID into a grid, lets the user edit them, and on save
' writes them back before running a separate posting procedure. DetailLoad fills the shared
' _dtDetail table, which the grid is bound to and which SaveEmp reads. LockEdit puts the action
' bar in Edit whenever rows exist. Saving must succeed before posting runs, and the data is
' reloaded after a successful post and on undo.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports System.data
Imports System.Data.SqlClient

Public Class HI_frmInsurCardSuggestedUpdate

#Region "Khai bao"
    ''' <summary>
    ''' Replaced on every DetailLoad; SaveEmp reads the row states of this table.
    ''' </summary>
    Private _dtDetail As New DataTable

#End Region

#Region "Thu tuc dung chung"

    Private Sub GridDetail()
        Dim Grd As New JS_GridCol("IX10U", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsHideZero = False
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
    End Sub

    Private Sub HI_frmInsurCardSuggestedUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GridDetail()
        DetailLoad()
    End Sub

    Private Sub LockEdit()
        ' An empty result leaves the bar in Normal, so there is nothing to edit.
        If dgvDetail.RowCount > 0 Then
            JS_ActionBar1.Status = JS_eStatus.Edit
        Else
            JS_ActionBar1.Status = JS_eStatus.Normal
        End If
    End Sub

    Private Sub DetailLoad()
        Dim sParam(0) As SqlParameter
        sParam(0) = New SqlParameter
        sParam(0).ParameterName = "@MRowID"
        sParam(0).Value = RowID
        _dtDetail = JS_fReturnDataTable("HI_spInsurCardSuggestedDetail_Load", sParam, True)
        ' The grid is rebound to the newly loaded table.
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtDetail
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Function SaveEmp() As Boolean
        SaveEmp = False
        Dim insertCmd As New SqlCommand
        Dim deleteCmd As New SqlCommand
        Dim conn As New SqlConnection(AP_Code.CNN())
        Dim da As New SqlDataAdapter

        ' Commits the pending cell edit so its value is in _dtDetail before row states are read.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Unchanged rows are marked Added so GetChanges includes them, which means every
        ' non-deleted row is sent, not just the edited ones. Deleted rows are skipped.
        For i As Integer = 0 To _dtDetail.Rows.Count - 1
            If _dtDetail.Rows(i).RowState = DataRowState.Deleted Then Continue For
            If _dtDetail.Rows(i).RowState = DataRowState.Unchanged Then
                _dtDetail.Rows(i).SetAdded()
            End If
            _dtDetail.Rows(i).EndEdit()
        Next

        With da
            Try
                If conn.State <> ConnectionState.Open Then conn.Open()
                .InsertCommand = insertCmd
                With .InsertCommand
                    .Connection = conn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "HI_spInsurCardSuggestedDetail_Update"
                    .Parameters.Add("@RowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@InsurHealthNo", SqlDbType.VarChar, 50, "InsurHealthNo")
                    .Parameters.Add("@Date1", SqlDbType.DateTime, 50, "Date1")
                    .Parameters.Add("@Date2", SqlDbType.DateTime, 50, "Date2")
                End With
                ' Added and modified rows both go through the same procedure with the same four
                ' columns.
                .UpdateCommand = .InsertCommand
                ' GetChanges returns Nothing when no rows qualify, for example an empty table.
                ' Update is then skipped and SaveEmp still returns True.
                Dim dt As DataTable = _dtDetail.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dt Is Nothing Then .Update(dt)
                SaveEmp = True
            Catch ex As Exception
                ' The error is shown and the function returns False, so SaveClick stops before
                ' posting.
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                conn.Close()
            End Try
        End With
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Posting uses its own connection and transaction, so rows already saved stay saved if the
        ' post fails.
        If Not SaveEmp() Then Exit Sub
        Dim cmd As New SqlCommand
        Dim con As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction
        With cmd
            Try
                con.Open()
                tran = con.BeginTransaction("A")
                .Connection = con
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_spInsurCardSuggested_Post"
                .Parameters.AddWithValue("@RowID", RowID)
                .ExecuteNonQuery()

                tran.Commit()
                DetailLoad()
            Catch ex As Exception
                Try
                    ' A failed rollback is ignored so that the user sees the original error.
                    tran.Rollback()
                Catch ex1 As Exception
                End Try
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                con.Close() : con.Dispose() : cmd.Dispose()
            End Try
        End With

    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The grid never allows rows to be added or deleted, whatever status the bar moves to.
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.AllowUserToDeleteRows = False
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Discards unsaved edits by reloading the rows from the database.
        DetailLoad()
    End Sub

#End Region

End Class
