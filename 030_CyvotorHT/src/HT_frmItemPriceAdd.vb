' Shows a searchable, read-only item grid and lets the user move rows into a second grid of chosen
' items. On confirm it appends one new row per chosen item to the caller's Data table. _dtList
' backs the left grid through bds. _dtDetail copies _dtList's columns at load and backs the right
' grid. The add and remove buttons only change _dtDetail, and confirm reads it once and closes
' with OK. Data must be set before confirming, because new rows are built from its schema.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Public Class HT_frmItemPriceAdd
    Dim _dtList As New DataTable
    Dim _dtDetail As New DataTable
    Private WithEvents bds As New BindingSource
    Public Property Data As DataTable
    Private Sub GridList()
        Dim _Col As New JS_GridCol("TPM2I", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblItemList"
            ' Limits the list to items with IsHRM set and IsLocked clear.
            .SQLException = "(IsHRM=1) AND (IsLocked=0)"
            .SQLOrder = "ItemID"
        End With
    End Sub
    Private Sub GridSelected()
        Dim _Col As New JS_GridCol("TPM2I", dgvSelected)
        With dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub HT_frmPrivateItemAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Grids
        Me.CanEdit = True
        Me.CanAdd = True
        GridList()
        GridSelected()
        dgvList.Find()
        ' Copies only the columns of the current _dtList, not its rows. AddRow copies values by
        ' column index, so it relies on both tables keeping this column order.
        _dtDetail = _dtList.Clone
        dgvSelected.DataSource = Nothing
        dgvSelected.DataSource = _dtDetail
    End Sub
    Private Sub dgvList_FindClick(sender As Object, e As EventArgs) Handles dgvList.FindClick
        ' Each search replaces _dtList and rebinds it. Items already moved into _dtDetail stay,
        ' since that is a separate table.
        _dtList = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        ' Clearing DataSource first makes the grid rebind even when bds is already its source.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
    End Sub

    Private Sub AddRow(_Row As Integer)
        ' Any result of 0 or more means the ItemID is already chosen, so the row is skipped.
        If JS_fFindInTable(_dtDetail, "ItemID", CType(bds(_Row), DataRowView)("ItemID").ToString) >= 0 Then Exit Sub
        Dim _Rows As DataRow = _dtDetail.NewRow
        For i As Integer = 0 To _dtDetail.Columns.Count - 1
            ' Grid row index is resolved through bds, so the sorted and filtered view is followed.
            _Rows(i) = CType(bds(_Row), DataRowView)(i)
        Next
        _dtDetail.Rows.Add(_Rows)
        ' Accepting changes leaves the copied rows Unchanged, the same as the rows merged by Add
        ' All.
        _dtDetail.AcceptChanges()
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub
        Dim _RowOld As Integer = -1
        For i As Integer = dgvList.SelectedCells.Count - 1 To 0 Step -1
            ' Only column-0 cells count, so a row with several selected cells is added once. An
            ' item already selected is not added again.
            If dgvList.SelectedCells(i).ColumnIndex <> 0 Then Continue For
            If _RowOld <> dgvList.SelectedCells(i).RowIndex Then
                _RowOld = dgvList.SelectedCells(i).RowIndex
                AddRow(_RowOld)
            End If

        Next
    End Sub

    Private Sub btnAddAll_Click(sender As Object, e As EventArgs) Handles btnAddAll.Click
        ' Clearing first makes Add All replace the chosen list rather than append to it. Merge
        ' then copies every searched row and ignores columns _dtDetail lacks.
        _dtDetail.Rows.Clear()
        _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnRemoveAll_Click(sender As Object, e As EventArgs) Handles btnRemoveAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If dgvSelected.SelectedCells.Count <= 0 Then Exit Sub
        Dim _RowOld As Integer = -1
        Dim _Remove As New List(Of DataRow)
        ' Rows are collected first and removed afterwards, because removing rows while walking
        ' SelectedCells would change the grid's rows and selection mid-loop.
        For i As Integer = 0 To dgvSelected.SelectedCells.Count - 1
            If dgvSelected.SelectedCells(i).ColumnIndex <> 0 Then Continue For
            If _RowOld <> dgvSelected.SelectedCells(i).RowIndex Then
                _RowOld = dgvSelected.SelectedCells(i).RowIndex
                _Remove.Add(CType(dgvSelected.Rows(_RowOld).DataBoundItem, DataRowView).Row)
            End If
        Next
        For Each _Row As DataRow In _Remove
            _dtDetail.Rows.Remove(_Row)
        Next
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub JS_ActionBar1_AddClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.AddClick
        ' Each chosen item becomes one new row with a fresh JS_NewID RowID. Quantity starts at 1
        ' and the four price columns start at 0. These rows are added whether or not Data already
        ' holds that ItemID.
        For i As Integer = 0 To _dtDetail.Rows.Count - 1
            Dim drData As DataRow = _Data.NewRow()
            drData("RowID") = JS_NewID()
            drData("ItemID") = _dtDetail.Rows(i)("ItemID")
            drData("ItemName") = _dtDetail.Rows(i)("ItemName")
            drData("InvUMID") = _dtDetail.Rows(i)("InvUMID")
            drData("Quantity") = 1
            drData("PriceOH") = 0
            drData("PriceOT") = 0
            drData("PriceON") = 0
            drData("PriceOW") = 0
            _Data.Rows.Add(drData)
        Next
        _Data.AcceptChanges()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub dgvSelected_RowsAdded(sender As Object, e As System.EventArgs) Handles dgvSelected.RowsAdded, dgvSelected.SelectionChanged
        ' Confirm is enabled only while the selected list has rows.
        ' Mono adds a bound list's rows without RowsAdded; the selection it then moves is seen here.
        JS_ActionBar1.AddEnable = IIf(dgvSelected.RowCount > 0, True, False)
    End Sub

    Private Sub dgvSelected_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvSelected.RowsRemoved
        ' Applies the same rule after single removals and clears.
        JS_ActionBar1.AddEnable = IIf(dgvSelected.RowCount > 0, True, False)
    End Sub
End Class
