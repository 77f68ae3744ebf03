' Lets the user pick items from a searchable item list into a second grid and save that selection.
' The list grid builds its query from a base SELECT, an application-dependent filter and an order,
' and fills _dtList only when its find button is clicked. The chosen items live in _dtDetail, an
' ItemID/ItemName table bound to the second grid, which the add, add-all, delete and double-click
' handlers edit in place. The Add action turns each _dtDetail row into an AP_ItemList row and
' calls Del and then Save, closing with OK on success.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Public Class AL_frmItemSelected
    Dim _dtList As New DataTable
    Dim _dtDetail As New DataTable
    Private Sub Grid()
        Dim _col As New JS_GridCol("CFI", dgvList)
        Dim _col2 As JS_GridCol
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblItemList"
            ' Common.AP_Application equal to 1 filters on IsHRM, any other value on IsERP, and
            ' locked items are excluded either way.
            If Common.AP_Application = 1 Then
                .SQLException = "(IsHRM=1) AND (IsLocked=0)"
            Else
                .SQLException = "(IsERP=1) AND (IsLocked=0)"
            End If
            .SQLNoRow = "(ItemID='')"
            .SQLOrder = "ItemID"
        End With

        _col2 = New JS_GridCol("ItemID", dgvSelected)
        With dgvSelected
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
        ' This query gives _dtDetail its ItemID and ItemName columns, which AddRow copies by name
        ' from _dtList.
        Dim _s As String = "SELECT ItemID, ItemName FROM CF_tblItemList WHERE (ItemID='')"
        _dtDetail = JS_fReturnDataTable(_s, False)
        dgvSelected.DataSource = _dtDetail
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        Detail()
        Status = 1
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dtList = Cyvotor.Libs.Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        dgvList.DataSource = _dtList
        ' Add is enabled only when the search returned at least one row.
        JS_ActionBar1.AddEnable = IIf(dgvList.RowCount > 0, True, False)
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ''KHAI BAO BIEN
        Dim _objSave As New AP_ItemList
        Dim _row As Integer
        ''XU LY DU LIEU
        With _objSave
            ' Every field except ItemID gets the same fixed value on each pass, so nothing carries
            ' over from the previous row before RowAdd.
            For _row = 0 To _dtDetail.Rows.Count - 1
                ''XU LY DU LIEU DAU VAO
                .InvAcctID = ""
                .StoreID = ""
                .LocationID = ""
                .ItemID = CStr(_dtDetail.Rows(_row).Item("ItemID"))
                .ColorID = "ZZZ"
                .ItemSize = 0
                .InvQty = 0
                .VolQty = 0
                ''HOAN TAT XU LY DU LIEU DAU VAO
                .RowAdd()
            Next
            ''TAO DIEU KIEN XU LY DU LIEU
            .SessionID = RowID
            .BranchID = Common.JS_BranchID
            ''XAY DUNG DU LIEU XOA BO
            .iData = 1
            .Del()
            ''XU LY DU LIEU
            If .Save() Then
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        End With
    End Sub

    Private Sub AddRow(ByVal _Row As Integer)
        ' A grid row index can differ from its table index once the grid is sorted, so the row is
        ' mapped through DataBoundItem to its DataRow; after a descending sort, grid row 0 may be
        ' _dtList row 9.
        Dim _index As Integer = _dtList.Rows.IndexOf(DirectCast(dgvList.Rows.Item(_Row).DataBoundItem, DataRowView).Row)
        ' A non-negative result from JS_fFindInTable counts as already selected, so each item is
        ' added at most once.
        If JS_fFindInTable(_dtDetail, "ItemID", _dtList.Rows(_index).Item("ItemID")) >= 0 Then Exit Sub
        Dim _newRow As DataRow = _dtDetail.NewRow
        For i As Integer = 0 To _dtDetail.Columns.Count - 1
            ' Columns are copied by name, so _dtList must hold every column of _dtDetail.
            _newRow.Item(i) = _dtList.Rows(_index).Item(_dtDetail.Columns(i).ColumnName)
        Next
        _dtDetail.Rows.Add(_newRow)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub         '' Tạo biến để xac dinh cột được chọn
        Dim _LastRow As Integer = -1
        '' Gắn tất cả các row được chọn vào biến xóa mà không trùng nhau
        For i As Integer = dgvList.SelectedCells.Count - 1 To 0 Step -1
            ' Only column-0 cells count, so selecting cells (row 3, col 0) and (row 3, col 1) adds
            ' row 3 once; _LastRow also skips a repeat of the same row.
            If dgvList.SelectedCells.Item(i).ColumnIndex <> 0 Then Continue For
            If _LastRow = dgvList.SelectedCells.Item(i).RowIndex Then
                Continue For
            Else
                _LastRow = dgvList.SelectedCells.Item(i).RowIndex
            End If
            AddRow(_LastRow)
        Next
    End Sub
    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub
        ' The whole selection is replaced by every row of _dtList, and Merge ignores columns
        ' _dtDetail lacks; at least one selected list cell is still required.
        _dtDetail.Rows.Clear()
        _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If dgvSelected.SelectedCells.Count <= 0 Then Exit Sub
        Dim _Index As Integer = -1                                      '' Tạo biến để gắn giá trị delete
        Dim lst As Collections.ObjectModel.Collection(Of String)
        With dgvSelected
            lst = New Collections.ObjectModel.Collection(Of String)     '' Tạo biến string chuyên dụng để gắn giá trị xóa
            ' A row with several selected cells adds its ItemID several times; later lookups find
            ' nothing and the >=0 test skips them.
            For i As Integer = 0 To .SelectedCells.Count - 1            '' Gắn tất cả các row được chọn vào biến xóa
                ' Every selected cell gives the ItemID of its row.
                lst.Add(.Item("ItemID", .SelectedCells.Item(i).RowIndex).Value.ToString)
            Next

            For i As Integer = 0 To lst.Count - 1
                ' Rows are found by ItemID rather than grid index because each RemoveAt shifts the
                ' rows after it.
                _Index = JS_fFindInTable(_dtDetail, "ItemID", lst.Item(i))
                If _Index >= 0 Then
                    _dtDetail.Rows.RemoveAt(_Index)
                End If
            Next
        End With
        _dtDetail.AcceptChanges()
    End Sub
    Private Sub dgvList_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        AddRow(e.RowIndex)
    End Sub

    Private Sub dgvSelected_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSelected.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' Double-clicking a selected row removes its item by ItemID.
        Dim _index As Integer = JS_fFindInTable(_dtDetail, "ItemID", dgvSelected.Item("ItemID", e.RowIndex).Value)
        If _index >= 0 Then
            _dtDetail.Rows.RemoveAt(_index)
        End If
        _dtDetail.AcceptChanges()
    End Sub
End Class
