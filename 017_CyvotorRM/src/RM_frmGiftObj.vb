''' <summary>
''' A picker dialog: the user copies rows from a VIP list grid (dgvObj1, backed by _dt1) into a
''' selection grid (dgvObj2, backed by _dt2), and the selection is merged into the caller's ObjData
''' when the action bar's Edit button is clicked. Load builds both grids, runs the first grid's
''' search and gives _dt2 the schema of _dt1. Rows are moved by copying field values, so a later
''' search that replaces _dt1 leaves the rows already picked unchanged.
''' </summary>
Public Class RM_frmGiftObj : Inherits Cyvotor.Libs.JS_Form
    Dim _dt1 As New DataTable
    Dim _dt2 As New DataTable
    Public Property ObjData As DataTable

#Region "Procedure"
    Private Sub GridObj()
        Me.dgvObj1.Dock = DockStyle.Fill
        Dim clsObj1 As New Libs.JS_GridCol("RGIFO", Me.dgvObj1)
        With Me.dgvObj1
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM RM_tblVIPList"
            .SQLOrder = "VIPMobile"
            .Columns("Remarks").Visible = False
        End With

        Me.dgvObj2.Dock = DockStyle.Fill
        Dim clsObj2 As New Libs.JS_GridCol("RGIFO", Me.dgvObj2)
        With Me.dgvObj2
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .IsSearchBarEnable = False
            .CreatePanel()
            .Columns("Remarks").Visible = False
        End With
    End Sub

    Private Sub Find()
        _dt1 = Libs.Data.JS_fReturnDataTable(Me.dgvObj1.SQLResult, False)
        Me.dgvObj1.DataSource = _dt1
    End Sub

#End Region

#Region "Events"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GridObj()
        Status = 1
        Me.JS_ActionBar1.EditEnable = True
        dgvObj1.Find()
        ' Clone copies only the columns, not the rows. If _dt1 has no columns at this point, _dt2
        ' has none either and AddRow copies nothing.
        _dt2 = _dt1.Clone
        Me.dgvObj2.DataSource = _dt2
    End Sub

    Private Sub dgvObj1_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles dgvObj1.FindClick
        Find()
    End Sub

    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        If dgvObj1.SelectedCells.Count <= 0 Then
            Return
        End If
        Dim iRow As Integer = -1
        ' A row is added only when its column-0 cell is selected. For example, the cells (row 3,
        ' col 0), (row 3, col 2) and (row 5, col 0) add rows 3 and 5. Pressing the button again
        ' adds the same rows a second time.
        For i As Integer = dgvObj1.SelectedCells.Count - 1 To 0 Step -1
            If dgvObj1.SelectedCells.Item(i).ColumnIndex <> 0 Then
                Continue For
            End If
            If iRow = dgvObj1.SelectedCells.Item(i).RowIndex Then
                Continue For
            End If
            iRow = dgvObj1.SelectedCells.Item(i).RowIndex
            AddRow(iRow)
        Next
    End Sub
    Private Sub btnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd2.Click
        ' This replaces every earlier pick with all rows of the current search result.
        _dt2 = _dt1.Copy
        Me.dgvObj2.DataSource = _dt2
    End Sub

    Private Sub btnDel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel1.Click
        If dgvObj2.SelectedCells.Count <= 0 Then
            Return
        End If
        Dim iRowDel As Integer = -1
        Dim lstRow As New ObjectModel.Collection(Of Integer)
        ' A row with several selected cells is recorded once per cell, so the same key can be
        ' listed more than once.
        For i As Integer = 0 To dgvObj2.SelectedCells.Count - 1
            lstRow.Add(dgvObj2.SelectedCells.Item(i).RowIndex)
        Next
        Dim lstPK As New ObjectModel.Collection(Of String)
        ' All keys are read before any row is removed, because each removal shifts the grid's row
        ' indices.
        For i As Integer = 0 To lstRow.Count - 1
            lstPK.Add(CStr(Me.dgvObj2.Item("VIPRowID", lstRow(i)).Value))
        Next
        For i As Integer = 0 To lstPK.Count - 1
            iRowDel = Libs.Data.JS_fFindInTable(_dt2, "VIPRowID", lstPK(i))
            ' The >= 0 guard skips keys that are no longer found, such as a repeat of a key whose
            ' row was already removed.
            If iRowDel >= 0 Then
                _dt2.Rows.RemoveAt(iRowDel)
            End If
        Next
        _dt2.AcceptChanges()
    End Sub
    Private Sub btnDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel2.Click
        _dt2.Rows.Clear()
    End Sub
    Private Sub AddRow(ByVal _Row As Integer)
        Dim _Dt = _dt1
        ' The grid index is mapped through the bound DataRowView. Sorting or filtering the grid
        ' can make a grid row index differ from the row's index in _dt1.
        Dim iRow As Integer = _Dt.Rows.IndexOf(DirectCast(dgvObj1.Rows(_Row).DataBoundItem, System.Data.DataRowView).Row)
        Dim newRow As DataRow = _dt2.NewRow()
        ' Values are copied by column position, which relies on _dt2 having _dt1's column order
        ' through Clone or Copy.
        For J As Integer = 0 To _dt2.Columns.Count - 1
            newRow(J) = _dt1.Rows(iRow)(J)
        Next
        _dt2.Rows.Add(newRow)
        _dt2.AcceptChanges()

    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) _
        Handles JS_ActionBar1.EditClick
        ' ObjData must be set by the caller before this runs. Passing True keeps any pending
        ' changes in ObjData where rows match.
        ObjData.Merge(_dt2, True)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region
End Class
