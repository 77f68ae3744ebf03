' Lets the user choose which job titles an allowance applies to, and saves that choice. The left
' grid shows unlocked job titles through the binding source, and the right grid shows the titles
' already linked to AllowanceID. Add and remove buttons copy rows between the two in-memory tables
' without touching the database. Saving first writes every chosen title to a holding table under a
' fresh RowID. It then calls a second procedure that applies that batch to the allowance in a
' transaction, and reloads the right grid.
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Public Class HR_frmAllowanceJob
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Must be set before the form loads, because SelectedLoad filters the linked job titles by it.
    ''' </summary>
    Private _AllowanceID As String
    Property AllowanceID() As String
        Get
            Return _AllowanceID
        End Get
        Set(ByVal value As String)
            _AllowanceID = value
        End Set
    End Property
    Property AllowanceName() As String
        Get
            Return txtAllowanceName.Text
        End Get
        Set(ByVal value As String)
            txtAllowanceName.Text = value
        End Set
    End Property

#Region "ADD Rows"
    'Thêm dữ liệu ở form chi tiết
    Private Sub AddRow(ByVal _Row As Integer)
        Dim dtNguon As DataTable = bds.DataSource
        ' Turns the grid row index into the row's position in the source table through its bound
        ' DataRowView, so sorting or filtering in the grid cannot pick the wrong row.
        Dim _RowIndex As Integer = dtNguon.Rows.IndexOf(CType(dgvList.Rows(_Row).DataBoundItem, DataRowView).Row)
        ' A job title already in the detail table is skipped, so adding it twice is harmless.
        If JS_fFindInTable(_dtDetail, "JobTitleID", _dtList.Rows(_RowIndex)("JobTitleID").ToString) >= 0 Then Exit Sub
        Dim rNew As DataRow = _dtDetail.NewRow
        ' Copies columns by position, so it relies on the detail table having the same leading
        ' column order as the list (JobTitleID, JobTitleName).
        For i As Integer = 0 To _dtDetail.Columns.Count - 1
            rNew(i) = _dtList.Rows(_RowIndex)(i)
        Next
        _dtDetail.Rows.Add(rNew)
        ' New rows are marked Unchanged here; SaveDetail turns them back into Added before sending
        ' them.
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub
        Dim lr As Integer = -1
        ' Only column-0 cells count, and each one triggers AddRow once. Selecting several cells in
        ' one row therefore still adds that row a single time.
        For i As Integer = dgvList.SelectedCells.Count - 1 To 0 Step -1
            If dgvList.SelectedCells(i).ColumnIndex <> 0 Then Continue For
            If lr = dgvList.SelectedCells(i).RowIndex Then Continue For
            lr = dgvList.SelectedCells(i).RowIndex

            AddRow(lr)
        Next
    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' An empty or unset filter means every list row is visible, so the whole list is merged in
        ' one step instead of row by row.
        If (bds.Filter = "") Then
            _dtDetail.Rows.Clear()
            ' Extra schema in the list is ignored rather than added to the detail table.
            _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
            _dtDetail.AcceptChanges()
        Else
            ' With a filter active, only the rows the grid currently shows are added, each through
            ' AddRow's duplicate check.
            For i As Integer = 0 To dgvList.Rows.Count - 1
                AddRow(i)
            Next
        End If
    End Sub 'ADD Rows
#End Region

#Region "Remove Rows"
    'Xóa dòng dữ liệu ở danh sách chi tiết
    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If dgvSelected.SelectedCells.Count <= 0 Then Exit Sub

        Dim _RowDel As Integer = -1
        Dim _ListDel As New Collections.ObjectModel.Collection(Of String)

        ' Values from every selected cell are collected. A cell that holds a name rather than an
        ' ID simply finds no match below and is skipped.
        For i As Integer = 0 To dgvSelected.SelectedCells.Count - 1
            _ListDel.Add(dgvSelected.SelectedCells(i).Value.ToString)
        Next

        For i As Integer = 0 To _ListDel.Count - 1
            ' Each lookup is done against the current table, so earlier RemoveAt calls shifting
            ' the indexes do not matter.
            _RowDel = JS_fFindInTable(_dtDetail, "JobTitleID", _ListDel(i))
            If _RowDel >= 0 Then
                _dtDetail.Rows.RemoveAt(_RowDel)
            End If
        Next
        _dtDetail.AcceptChanges()
    End Sub
#End Region
#Region "Grid View"

    Private Sub GridList()
        Dim _gc As New JS_GridCol("TPM1JOB", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
        ' The filter control is handed the binding source that btnAddAll_Click later reads its
        ' Filter from.
        JS_Fillter1.BindSource = bds
        JS_Fillter1.DataGrid = dgvList
    End Sub
    Private Sub GridSelected()
        Dim _gc As New JS_GridCol("TPM1JOB", dgvSelected)
        With dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub
#End Region
#Region "Load"
    Private Sub ListLoad()
        Dim _sql As String = "SELECT JobTitleID, JobTitleName FROM HC_tblJobTitleList WHERE (IsLocked=0) ORDER BY JobTitleID"
        _dtList = JS_fReturnDataTable(_sql, False)
        bds.DataSource = _dtList
        ' Clearing DataSource before rebinding makes the grid rebuild its binding to the new
        ' table.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
    End Sub
    Private Sub SelectedLoad()
        Dim _sql As String = "SELECT J.JobTitleID, J.JobTitleName " & _
                            "FROM HR_tblAllowanceJob A INNER JOIN HC_tblJobTitleList J ON J.JobTitleID = A.JobTitleID " & _
                            "WHERE (A.AllowanceID=@AllowanceID) " & _
                            "ORDER BY J.JobTitleID"
        ' The AllowanceID parameter is passed separately from the SQL text rather than joined into
        ' it.
        _dtDetail = JS_fReturnDataTable(_sql, New String() {"@AllowanceID"}, New Object() {AllowanceID}, False)
        dgvSelected.DataSource = Nothing
        dgvSelected.DataSource = _dtDetail
        Status = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridList()
        GridSelected()
        ListLoad()
        SelectedLoad()
    End Sub
#End Region
#Region "Actionbar"

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards unsaved adds and removes by reloading the saved links from the database.
        SelectedLoad()
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new RowID is made for every save, so each batch written by SaveDetail is kept apart
        ' under its own session. The batch must be written before Save runs, so a failed detail
        ' write stops the save.
        RowID = JS_NewID()
        If Not SaveDetail() Then Exit Sub
        If Not Save() Then Exit Sub
        SelectedLoad()
    End Sub
#End Region
#Region "Save"
    Private Function Save() As Boolean
        Save = False
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _CNN As New SqlClient.SqlConnection(AP_Code.CNN())
        With _CNN
            Dim _Tran As SqlClient.SqlTransaction = Nothing
            Try
                .Open()
                ' The procedure runs inside a transaction, so a failure commits none of its work.
                _Tran = .BeginTransaction("A")
                With _Cmd
                    .Connection = _CNN
                    ' A timeout of zero lets the command run without a time limit.
                    .CommandTimeout = 0
                    .Transaction = _Tran
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "HR_spAllowanceJob_Save"
                    .Parameters.AddWithValue("@AllowanceID", AllowanceID)
                    .Parameters.AddWithValue("@SessionID", RowID)
                    .ExecuteNonQuery()
                End With

                _Tran.Commit()
                bds.EndEdit()
                Save = True
            Catch ex As Exception
                ' Rollback has its own Try because _Tran is still Nothing if Open failed; this way
                ' the original error is the one shown.
                Try
                    _Tran.Rollback()
                Catch ex1 As Exception
                End Try
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                .Close()
                .Dispose()
                _Cmd.Dispose()
            End Try
        End With
    End Function
#End Region
#Region "SaveDetail"
    Private Function SaveDetail() As Boolean
        ' Commits any pending grid edit into _dtDetail before its row states are read.
        dgvSelected.CommitEdit(DataGridViewDataErrorContexts.Commit)
        For i As Integer = 0 To _dtDetail.Rows.Count - 1
            If _dtDetail.Rows(i).RowState = DataRowState.Deleted Then Continue For
            ' SetAdded works only on Unchanged rows. This step lets rows that AcceptChanges marked
            ' Unchanged, and rows just loaded from the database, reach the adapter. As a result
            ' every chosen title is sent, not just the new ones.
            If _dtDetail.Rows(i).RowState = DataRowState.Unchanged Then
                _dtDetail.Rows(i).SetAdded()
            End If
            _dtDetail.Rows(i).EndEdit()
        Next
        SaveDetail = False
        Dim _DA As New SqlClient.SqlDataAdapter
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()
            With _DA
                .InsertCommand = _Cmd
                With .InsertCommand
                    .Connection = _Cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "HR_spAllowanceJobTmp_Save"
                    ' The session ID is fixed for the whole batch, while @JobTitleID is filled
                    ' from each row's JobTitleID column.
                    .Parameters.AddWithValue("@SessionID", RowID)
                    .Parameters.Add("@JobTitleID", SqlDbType.VarChar, 50, "JobTitleID")
                End With
                ' Modified rows use the same procedure as added ones.
                .UpdateCommand = .InsertCommand
                Dim _Change As DataTable = _dtDetail.GetChanges(DataRowState.Added Or DataRowState.Modified)
                ' GetChanges returns Nothing when no row is Added or Modified, which happens when
                ' the right grid is empty; Update is then skipped.
                If Not _Change Is Nothing Then .Update(_Change)
            End With

            SaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
            _DA.Dispose()
        End Try
    End Function
#End Region
End Class
