' Lets the user pick unlocked items flagged IsHRM from a filterable list and appends the picks to
' the caller's Data table. Load fills the left grid through the BindingSource, which the filter
' control also drives. It then clones that table's schema for the right grid. The add and remove
' buttons move rows between the two tables, keeping each ItemID at most once on the right.
' Confirming copies the right table into Data and closes with OK, so the caller must first set
' Data with ItemID, ItemName and InvUMID columns.
Imports System.Collections.ObjectModel
Imports Cyvotor.Libs
Public Class HT_frmItemSelect
    ''' <summary>
    ''' Left grid's rows, reached through bds so that filtering and sorting leave this table's own
    ''' row indexes unchanged.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Right grid's rows, with the same columns as _dtList; confirming reads from here.
    ''' </summary>
    Private _dtDetail As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Rows are appended on confirm; rows already present are left in place.
    ''' </summary>
    Public Property Data As DataTable
    

    Private Sub GridList()
        Dim _Col As New JS_GridCol("Item", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True

        End With
        JS_Fillter1.BindSource = bds
        JS_Fillter1.DataGrid = dgvList
    End Sub
    Private Sub GridSelected()
        Dim _Col As New JS_GridCol("Item", dgvSelected)
        With dgvSelected
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
        End With
    End Sub

    Private Sub HT_frmItemSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CanEdit = True
        CanAdd = True
        GridList()
        GridSelected()
        ItemList()
        ' Clone must follow ItemList so the copy gets the query's columns, and it copies schema
        ' only, so the right grid starts empty.
        _dtDetail = _dtList.Clone
        dgvSelected.DataSource = Nothing
        dgvSelected.DataSource = _dtDetail
    End Sub
    Private Sub ItemList()
        Dim strSQL = "SELECT ItemID, ItemName, InvUMID FROM CF_tblItemList WHERE (IsLocked=0) AND (IsHRM=1)"
        _dtList = Libs.Data.JS_fReturnDataTable(strSQL, False)
        bds.DataSource = _dtList
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, _
                                       ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        For i As Integer = 0 To _dtDetail.Rows.Count - 1
            ' Each chosen item becomes a new Data row; only the three item columns are filled
            ' here, after JS_sDataRow.
            Dim r As DataRow = _Data.NewRow
            Subs.JS_sDataRow(r)
            With _dtDetail
                r("ItemID") = .Rows(i)("ItemID")
                r("ItemName") = .Rows(i)("ItemName")
                r("InvUMID") = .Rows(i)("InvUMID")
            End With
            _Data.Rows.Add(r)
        Next
        _Data.AcceptChanges()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub AddRow(ByVal _Row As Integer)
        Dim dt As DataTable = bds.DataSource
        ' Grid positions differ from table positions once the list is sorted or filtered, so the
        ' bound DataRowView is mapped back; with a filter showing three rows, grid row 0 may be
        ' table row 17.
        Dim sRow As Integer = dt.Rows.IndexOf(CType(dgvList.Rows(_Row).DataBoundItem, DataRowView).Row)
        ' An ItemID already on the right makes the call do nothing, so repeated adds create no
        ' duplicates.
        If Libs.Data.JS_fFindInTable(_dtDetail, "ItemID", _dtList.Rows(sRow)("ItemID").ToString) >= 0 Then
            Exit Sub
        End If
        Dim mR As DataRow = _dtDetail.NewRow
        For i As Integer = 0 To _dtDetail.Columns.Count - 1
            mR(i) = _dtList.Rows(sRow)(i)
        Next
        _dtDetail.Rows.Add(mR)
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If dgvList.SelectedCells.Count > 0 Then
            Dim PreRowIndex As Integer = -1
            For i As Integer = dgvList.SelectedCells.Count - 1 To 0 Step -1
                ' A row counts only if its first-column cell is selected; PreRowIndex skips the
                ' same row appearing back to back.
                If dgvList.SelectedCells(i).ColumnIndex = 0 Then
                    If PreRowIndex = dgvList.SelectedCells(i).RowIndex Then
                        Continue For
                    End If
                    PreRowIndex = dgvList.SelectedCells(i).RowIndex
                    AddRow(PreRowIndex)
                End If
            Next
        End If

    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' With no filter, every row goes over at once, and clearing first makes the right side end
        ' as exactly the list's rows.
        If bds.Filter = "" Then
            _dtDetail.Rows.Clear()
            _dtDetail.Merge(_dtList, True, MissingSchemaAction.Ignore)
            _dtDetail.AcceptChanges()
        Else
            ' Under a filter, only visible grid rows are added, each through AddRow's duplicate
            ' check.
            For i As Integer = 0 To dgvList.Rows.Count - 1
                AddRow(i)
            Next
        End If
    End Sub

    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        _dtDetail.Rows.Clear()
        _dtDetail.AcceptChanges()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If dgvSelected.SelectedCells.Count > 0 Then
            Dim PreRowIndex As Integer = -1
            Dim mRowSelected As New Collection(Of String)
            For i As Integer = 0 To dgvSelected.SelectedCells.Count - 1
                ' Every selected cell's text is tried as an ItemID, so a cell from another column
                ' removes a row only if its text matches some ItemID.
                mRowSelected.Add(dgvSelected.SelectedCells(i).Value.ToString)
            Next
            Dim _curRow As Integer
            For i As Integer = 0 To mRowSelected.Count - 1
                _curRow = Libs.Data.JS_fFindInTable(_dtDetail, "ItemID", mRowSelected(i))
                If _curRow >= 0 Then
                    _dtDetail.Rows.RemoveAt(_curRow)
                End If
            Next
            _dtDetail.AcceptChanges()
        End If
    End Sub

    Private Sub dgvSelected_RowsAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSelected.RowsAdded, dgvSelected.SelectionChanged
        ' Confirming stays enabled only while the right grid has rows.
        ' Mono adds a bound list's rows without RowsAdded; the selection it then moves is seen here.
        JS_ActionBar1.AddEnable = IIf(dgvSelected.RowCount > 0, True, False)
    End Sub

    ''' <summary>
    ''' Removing the last row, including through Remove all, turns confirming off.
    ''' </summary>
    Private Sub dgvSelected_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvSelected.RowsRemoved
        JS_ActionBar1.AddEnable = IIf(dgvSelected.RowCount > 0, True, False)
    End Sub
End Class
