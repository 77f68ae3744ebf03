' Lets the user pick objects from a searchable list and save them as item rows. The search bar's
' SQL fills _dtList and the list grid. Add, Add All, the remove buttons and double-clicks move
' rows into or out of _dtDetail, which the selected grid shows. On the action bar's Add, each row
' in _dtDetail becomes an AP_ItemList row keyed by this form's RowID and branch. The dialog
' returns OK only when the save succeeds.
Imports Cyvotor.Libs
Public Class AL_frmObjectSelected
    ''' <summary>
    ''' _dtList holds the last search result. _dtDetail holds the chosen objects, and its columns
    ''' decide what AddRow copies.
    ''' </summary>
    Private _dtList, _dtDetail As New DataTable

    Private Sub Grid()
        Dim colList As New JS_GridCol("CFO", Me.dgvList)
        Dim colSelected As JS_GridCol
        With Me.dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblObjectList"
            .SQLNoRow = "(ObjectID='')"
            .SQLOrder = "ObjectID"

        End With
        colSelected = New JS_GridCol("ObjectID", Me.dgvSelected)
        With Me.dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .EnabledTop = False

        End With

    End Sub
    Private Sub Detail()
        Dim strSQL As String = ""
        ' _dtDetail takes only these two columns, and AddRow copies columns by name, so any column
        ' added here must also exist in CF_tblObjectList.
        strSQL = "SELECT ObjectID, ObjectName FROM CF_tblObjectList WHERE (ObjectID='')"
        _dtDetail = Data.JS_fReturnDataTable(strSQL, False)
        Me.dgvSelected.DataSource = Nothing
        Me.dgvSelected.DataSource = _dtDetail
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        Detail()
        Me.Status = 1
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dtList = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dtList
        ' Adding is possible only when the last search returned rows.
        JS_ActionBar1.AddEnable = IIf(dgvList.RowCount > 0, True, False)
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        With New AP_ItemList
            ' Only ItemID varies per row; every other field gets the same fixed value.
            For I As Integer = 0 To _dtDetail.Rows.Count - 1
                .InvAcctID = ""
                .StoreID = ""
                .LocationID = ""
                .ItemID = _dtDetail.Rows(I).Item("ObjectID")
                .ColorID = "ZZZ"
                .ItemSize = 0
                .InvQty = 0
                .VolQty = 0
                .RowAdd()
            Next
            ' The session and branch keys are set after the rows are queued. Del runs before Save,
            ' and when Save returns False the dialog stays open.
            .SessionID = Me.RowID
            .BranchID = JS_BranchID
            .iData = 1
            .Del()
            If .Save() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End With
    End Sub

    Private Sub AddRow(ByVal _Row As Integer)
        Dim _drN As DataRow
        ' The grid row index can differ from the table index once the grid is sorted or filtered,
        ' so the bound DataRowView's row is located in _dtList instead.
        Dim _R As Integer = _dtList.Rows.IndexOf(CType(Me.dgvList.Rows(_Row).DataBoundItem, DataRowView).Row)
        ' If the ObjectID is already selected (a non-negative index), nothing is added, so no
        ' object appears twice.
        If Data.JS_fFindInTable(_dtDetail, "ObjectID", _dtList.Rows(_R)("ObjectID")) >= 0 Then Exit Sub
        _drN = _dtDetail.NewRow
        For iC As Integer = 0 To _dtDetail.Columns.Count - 1
            _drN(iC) = _dtList.Rows(_R)(_dtDetail.Columns(iC).ColumnName)
        Next
        _dtDetail.Rows.Add(_drN)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Me.dgvList.SelectedCells.Count <= 0 Then Exit Sub

        Dim _old As Integer = -1
        ' Only cells in the first column count. _old skips back-to-back cells of the same row, and
        ' AddRow's own check covers other repeats. For example, selecting columns 0 and 1 of rows
        ' 3 and 5 adds exactly rows 3 and 5.
        For I As Integer = Me.dgvList.SelectedCells.Count - 1 To 0 Step -1
            If Not Me.dgvList.SelectedCells(I).ColumnIndex = 0 Then Continue For
            If _old = dgvList.SelectedCells(I).RowIndex Then Continue For
            _old = dgvList.SelectedCells(I).RowIndex
            AddRow(_old)
        Next

    End Sub
    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' Every search row replaces the current selection. MissingSchemaAction.Ignore drops the
        ' list's extra columns, so only _dtDetail's columns are kept.
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub
        _dtDetail.Rows.Clear()
        _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Me.dgvSelected.SelectedCells.Count <= 0 Then Exit Sub
        Dim iRow As Integer = -1
        ' Keys are gathered before any removal, because deleting rows would shift the grid's row
        ' indices. A row with two selected cells yields its key twice; the second lookup finds
        ' nothing and is skipped.
        Dim ListKey As New Collections.ObjectModel.Collection(Of String)
        For i As Integer = 0 To Me.dgvSelected.SelectedCells.Count - 1
            ListKey.Add(Me.dgvSelected("ObjectID", Me.dgvSelected.SelectedCells(i).RowIndex).Value.ToString())
        Next
        For i As Integer = 0 To ListKey.Count - 1
            iRow = Data.JS_fFindInTable(_dtDetail, "ObjectID", ListKey(i))
            If iRow >= 0 Then
                _dtDetail.Rows.RemoveAt(iRow)
            End If
        Next
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub dgvList_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        AddRow(e.RowIndex)
    End Sub

    Private Sub dgvSelected_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSelected.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' The row is found by ObjectID rather than by e.RowIndex, since the grid's order may
        ' differ from the table's.
        Dim iRow As Integer = Data.JS_fFindInTable(_dtDetail, "ObjectID", Me.dgvSelected("ObjectID", e.RowIndex).Value)
        If iRow >= 0 Then
            _dtDetail.Rows.RemoveAt(iRow)
        End If
        _dtDetail.AcceptChanges()
    End Sub

End Class
