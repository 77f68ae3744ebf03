''' <summary>
''' A form for picking item groups from a searchable list grid into a second "selected" grid, then
''' saving the picks. On load, Grid configures both grids and Detail binds the selected grid to an
''' empty two-column table. A search fills _dtList. The add and remove buttons and double-clicks
''' then move rows between _dtList and _dtDetail, keyed by ItemGrpID with no duplicates. The action
''' bar's Add turns every row of _dtDetail into an AP_ItemList row, calls Del and then Save, and
''' closes with OK only when Save succeeds.
''' </summary>
Public Class AL_frmItemGrpSelected
    Inherits Libs.JS_Form
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable

    Private Sub Grid()
        Dim Cfig As New Libs.JS_GridCol("CFIG", dgvList)

        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM CF_tblItemGrpList"

            ' An AP_Application value of 1 restricts the list to HRM groups, and any other value
            ' restricts it to ERP groups. Locked groups are excluded either way.
            If Libs.Common.AP_Application = 1 Then
                .SQLException = "(IsHRM=1) AND (IsLocked=0)"
            Else
                .SQLException = "(IsERP=1) AND (IsLocked=0)"
            End If
            .SQLNoRow = "(ItemGrpID='')"
            .SQLOrder = "ItemGrpID"
        End With

        Dim Cols As New Libs.JS_GridCol("ItemGrpID", dgvSelected)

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
        ' The columns returned here, ItemGrpID and ItemGrpName, decide which columns AddRow copies
        ' and which columns Add All keeps.
        Dim strSQL As String = "SELECT ItemGrpID, ItemGrpName FROM CF_tblItemGrpList WHERE (ItemGrpID='')"
        _dtDetail = Libs.Data.JS_fReturnDataTable(strSQL, False)
        dgvSelected.DataSource = _dtDetail
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Grid()
        Detail()
        Status = 1
    End Sub

    Private Sub dgvList_FindClick(sender As Object, e As System.EventArgs) Handles dgvList.FindClick
        ' The Add action is enabled only when the search returned at least one row.
        _dtList = Libs.Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        dgvList.DataSource = _dtList
        '///////////////////////////////////////////
        JS_ActionBar1.AddEnable = IIf(dgvList.RowCount > 0, True, False)
    End Sub

    Private Sub JS_ActionBar1_AddClick(Sender As System.Object, e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim AP As New AP_ItemList
        With AP
            ' Each selected group becomes one item row with ItemID set to the group ID. The other
            ' fields get fixed values: empty IDs, colour "ZZZ" and zero size and quantities.
            For i As Integer = 0 To _dtDetail.Rows.Count - 1
                .InvAcctID = ""
                .StoreID = ""
                .LocationID = ""
                .ItemID = CStr(_dtDetail.Rows(i).Item("ItemGrpID"))
                .ColorID = "ZZZ"
                .ItemSize = 0
                '///////////////////////////////////////////
                .InvQty = 0
                .VolQty = 0
                '///////////////////////////////////////////
                .RowAdd()
            Next

            ' The session, branch and iData values are set only after all rows are queued, just
            ' before Del and Save run.
            .SessionID = RowID
            .BranchID = Libs.Common.JS_BranchID
            .iData = 1
            .Del()
            If .Save Then
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        End With
    End Sub

    Private Sub AddRow(ByVal _Row As Integer)
        ' The grid row index is mapped to the table row through DataBoundItem, because sorting or
        ' filtering the grid can make the two indexes differ.
        Dim I As Integer = _dtList.Rows.IndexOf(DirectCast(dgvList.Rows(_Row).DataBoundItem, DataRowView).Row)
        ' A group already in _dtDetail is skipped silently, so repeated adds never create
        ' duplicates.
        If Libs.Data.JS_fFindInTable(_dtDetail, "ItemGrpID", _dtList.Rows(I).Item("ItemGrpID")) >= 0 Then Exit Sub
        Dim R As DataRow = _dtDetail.NewRow
        ' Values are copied by column name, so every _dtDetail column must also exist in _dtList.
        ' The list query's SELECT * provides them.
        For C As Integer = 0 To _dtDetail.Columns.Count - 1
            R(C) = _dtList.Rows(I).Item(_dtDetail.Columns(C).ColumnName)
        Next
        _dtDetail.Rows.Add(R)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub

        Dim Last As Integer = -1
        ' Only column-0 cells are counted. The Last check skips a row that appears in two
        ' consecutive column-0 cells, and AddRow's duplicate guard catches any other repeats.
        For i As Integer = dgvList.SelectedCells.Count - 1 To 0 Step -1
            If dgvList.SelectedCells(i).ColumnIndex <> 0 Then Continue For
            If Last = dgvList.SelectedCells(i).RowIndex Then Continue For
            Last = dgvList.SelectedCells(i).RowIndex
            AddRow(Last)
        Next
    End Sub

    Private Sub btnAddAll_Click(sender As System.Object, e As System.EventArgs) Handles btnAddAll.Click
        If dgvList.SelectedCells.Count <= 0 Then Exit Sub

        ' Add All replaces the selection with every loaded list row, not only the selected ones,
        ' but it still needs at least one selected cell. MissingSchemaAction.Ignore drops list
        ' columns that _dtDetail lacks.
        _dtDetail.Rows.Clear()
        _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnDelAll_Click(sender As System.Object, e As System.EventArgs) Handles btnDelAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        If dgvSelected.SelectedCells.Count <= 0 Then Exit Sub
        Dim Last As Integer = -1

        ' Values are gathered before any removal so deleting rows cannot shift the selection being
        ' read. Every selected cell gives the ItemGrpID of its row.
        Dim List As New Collections.ObjectModel.Collection(Of String)
        For i As Integer = 0 To dgvSelected.SelectedCells.Count - 1
            List.Add(dgvSelected.Item("ItemGrpID", dgvSelected.SelectedCells(i).RowIndex).Value.ToString)
        Next

        For i As Integer = 0 To List.Count - 1
            ' A negative result means the ID is already gone, for example when two cells of the
            ' same row were selected. In that case the removal is skipped.
            Last = Libs.Data.JS_fFindInTable(_dtDetail, "ItemGrpID", List(i))
            If Last >= 0 Then _dtDetail.Rows.RemoveAt(Last)
        Next
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub dgvList_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvList.CellContentDoubleClick
        ' A negative row index means the header was clicked, which has no data row.
        If e.RowIndex < 0 Then Exit Sub
        AddRow(e.RowIndex)
    End Sub

    Private Sub dgvSelected_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSelected.CellContentDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim sMS As Integer
        ' Double-clicking a selected row removes it by ID rather than by grid index, because
        ' sorting can make the two differ.
        sMS = Libs.Data.JS_fFindInTable(_dtDetail, "ItemGrpID", dgvSelected.Item("ItemGrpID", e.RowIndex).Value)
        If sMS >= 0 Then _dtDetail.Rows.RemoveAt(sMS)
        _dtDetail.AcceptChanges()
    End Sub

End Class
