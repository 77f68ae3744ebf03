Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' Edits the recoverable scrap lines (TransType 1, IsScrap) of the order's finished-goods table DataF
''' in place; the caller accepts or rejects the changes on OK or Cancel.
''' </summary>
Public Class OM_frmProcessingOrderScrap

    ''' <summary>
    ''' This is the default store for new scrap lines. When it is empty, picking an item copies that
    ''' item's own store instead.
    ''' </summary>
    Public Property StoreID As String = ""
    ''' <summary>
    ''' This is the caller's table. Rows added here go straight into it, so it must be set before
    ''' the form loads.
    ''' </summary>
    Public Property DataF As DataTable

    ''' <summary>
    ''' QtyCalcS writes into Factor, InvQty or VolQty, which raises CellValueChanged again, and this
    ''' flag stops that re-entry.
    ''' </summary>
    Private _IsCalculating As Boolean = False

    Private Sub GridS()
        Dim _Col As New JS_GridCol(MenuID & "F", dgvS)
        With dgvS
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' Fills the item, color and store drop-downs. The store list is limited by the filter
        ' "(iStore IN (0,6,7))".
        DataLoad.JS_sItemList(CType(dgvS.Columns("FItemID"), JS_GridColComboEx), 9)
        ComboCF.JS_sCFColorList(CType(dgvS.Columns("FColorID"), JS_GridColComboEx), "", True)
        ComboCF.JS_sCFStoreList(CType(dgvS.Columns("StoreID"), JS_GridColComboEx), "(iStore IN (0,6,7))", False, True, True)
    End Sub

    Private Sub DataLoadS()
        ' Only rows with TransType 1 are shown. The view is built over DataF's own rows, so grid
        ' edits change DataF.
        Dim _Data = From _Dr In DataF Where _Dr.Item("TransType") = 1 Select _Dr
        dgvS.DataSource = _Data.AsDataView
    End Sub

    Private Sub DataAddRowS()
        ' The new row is taken to be DataF's last row. Blank source keys mark it as entered by
        ' hand, and TransType 1 with IsScrap 1 puts it in this form's list.
        JS_sDataAddRow(DataF)
        With DataF.Rows(DataF.Rows.Count - 1)
            .Item("SOMRowID") = "" : .Item("SODRowID") = ""
            .Item("PPMRowID") = "" : .Item("PPPRowID") = ""
            .Item("MQMRowID") = "" : .Item("MQDRowID") = ""
            .Item("StoreID") = StoreID
            .Item("TransType") = 1
            .Item("IsScrap") = 1
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        GridS()
        DataLoadS()
        Status = JS_eStatus.AddNew
    End Sub

    Private Sub dgvS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgvS.Click, dgvS.Enter
        ' On Click or Enter, an empty grid gets its first row, and a grid that already has rows
        ' gets nothing.
        If dgvS.RowCount >= 1 Then Exit Sub
        DataAddRowS()
    End Sub

    Private Sub dgvS_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvS.CellValidated
        With dgvS
            ' A row is appended only after the last row validates with an item chosen, so the grid
            ' grows one row at a time.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            DataAddRowS()
        End With
    End Sub

    Private Sub dgvS_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvS.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvS
            ' A change raised while there is no current cell, as can happen during binding, is
            ' ignored.
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "FItemID"
                    Dim _Col As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' A negative index means the typed value matched no item, so the item details
                    ' are left unchanged.
                    If _Col.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                    If StoreID.Equals("") Then .Item("StoreID", e.RowIndex).Value = _Col.ColValue("StoreID")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Col.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _Col.ColValue("Factor")
                Case "Factor", "InvQty", "VolQty"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcS(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Editing InvQty or Factor sets VolQty to InvQty × Factor, for example 4 × 2.5 = 10, rounded
    ''' by JS_fQtyRound for VolUMID. Editing VolQty sets InvQty to VolQty / Factor, so 10 / 2.5 = 4,
    ''' rounded for InvUMID. A Factor of 0 gives InvQty 0 instead of dividing.
    ''' </summary>
    Private Sub QtyCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    If .Item("Factor", _iRow).Value = 0 Then
                        .Item("InvQty", _iRow).Value = 0
                    Else
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                    End If
            End Select
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Commits a cell still being edited into DataF, so the caller sees the last value typed.
        dgvS.EndEdit()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
