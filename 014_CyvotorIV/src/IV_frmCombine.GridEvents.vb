Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Partial Public Class IV_frmCombine
    Inherits JS_Form

#Region "Tính toán số lượng"
    ''' <summary>
    ''' Compares InvUMID and VolUMID of an issued-grid row as strings, with null read as empty, so
    ''' two missing units count as equal. A match locks Factor and lets QtyCalcE set the factor to
    ''' 1.
    ''' </summary>
    Private Function IsSameUME(ByVal _Row As Integer) As Boolean
        Return JS_fIsNull(dgvE.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(dgvE.Item("VolUMID", _Row).Value, ""))
    End Function
    ''' <summary>
    ''' Same test for the received grid. RequiredCellI also uses it to accept a factor of 1 and to
    ''' recalculate rows whose two quantities differ.
    ''' </summary>
    Private Function IsSameUMI(ByVal _Row As Integer) As Boolean
        Return JS_fIsNull(dgvI.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(dgvI.Item("VolUMID", _Row).Value, ""))
    End Function

    ''' <summary>
    ''' Same amount rules as AmtCalcE, applied to the received grid.
    ''' </summary>
    Private Sub AmtCalcI(ByVal _ColName As String, ByVal _iRow As Integer)
        Select Case _ColName
            Case "InvCost"
                ' CostAmt = InvQty × InvCost: InvQty 5 and InvCost 8 give 40. UnitCalcI then
                ' derives VolCost as 40 / VolQty, or 0 when VolQty is 0.
                dgvI.Item("CostAmt", _iRow).Value = dgvI.Item("InvQty", _iRow).Value * dgvI.Item("InvCost", _iRow).Value
                UnitCalcI("InvCost", _iRow)
            Case "VolCost"
                ' Driven by the volume price: VolQty 20 and VolCost 2 give 40, and UnitCalcI sets
                ' InvCost to 40 / InvQty.
                dgvI.Item("CostAmt", _iRow).Value = dgvI.Item("VolQty", _iRow).Value * dgvI.Item("VolCost", _iRow).Value
                UnitCalcI("VolCost", _iRow)
            Case "CostAmt"
                ' An amount typed directly is kept as is, and both unit costs are derived from it.
                UnitCalcI("CostAmt", _iRow)
        End Select
    End Sub
#End Region

#Region "Nhóm sự kiện của DGV (xuất dgvE, nhập dgvI)"
    Private Sub dgvEI_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvE.CellEnter, dgvI.CellEnter
        ' Only statuses above 1 react, and header cells with index -1 are ignored.
        If Status <= 1 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim _Grid As JS_GridX = sender
        If Not _Grid.Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
        ' The LocationID list is reloaded from the row's StoreID each time the cell is entered, so
        ' the choices follow that row's store.
        ComboCF.JS_sCFLocationList(_Grid.Columns("LocationID"), CStr(_Grid.Item("StoreID", e.RowIndex).Value), True)
    End Sub

    Private Sub dgvEI_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvE.CellValueChanged, dgvI.CellValueChanged
        ' In status 1 or below, for example while data is loading, value changes do not trigger
        ' any recalculation.
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        Dim _Grid As JS_GridX = sender
        Dim _IsE As Boolean = sender Is dgvE
        Dim _cbo As JS_GridColComboEx
        With _Grid
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "ItemID"
                    _cbo = .Columns(e.ColumnIndex)
                    ' With no item chosen in the combo, the row keeps its current values.
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _cbo.ColValue("VolUMID")
                    .Item("InvAcctID", e.RowIndex).Value = _cbo.ColValue("InvAcctID")
                    .Item("IsColor", e.RowIndex).Value = _cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _cbo.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _cbo.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _cbo.ColValue("Factor")
                    ' Factor is editable only when the item does not fix it and its two units
                    ' differ.
                    .Item("Factor", e.RowIndex).ReadOnly = CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse If(_IsE, IsSameUME(e.RowIndex), IsSameUMI(e.RowIndex))
                    ' The item's own store is used only when the profile sets none for this side.
                    If cmbProfileID.ColValue(If(_IsE, "StoreID1", "StoreID2")) = "" Then .Item("StoreID", e.RowIndex).Value = _cbo.ColValue("StoreID")
                Case "ColorID"
                    _cbo = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("IsDimension", e.RowIndex).Value = _cbo.ColValue("IsDimension")
                    .Item("Acreage", e.RowIndex).Value = _cbo.ColValue("Acreage")
                    ' For dimension colors with a positive acreage the factor is its reciprocal:
                    ' Acreage 4 gives Factor 0.25, which is then locked. An acreage of 0 leaves
                    ' the factor as it was.
                    If CBool(.Item("IsDimension", e.RowIndex).Value) AndAlso .Item("Acreage", e.RowIndex).Value > 0 Then
                        .Item("Factor", e.RowIndex).Value = 1 / .Item("Acreage", e.RowIndex).Value
                        .Item("Factor", e.RowIndex).ReadOnly = True
                    End If
                ' The helpers write back into other columns of the same row, and each write raises
                ' this event again.
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"
                    ' The flag blocks that re-entry, so only the column the user edited drives the
                    ' calculation. Finally clears the flag even when a calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        ' Cost columns and CostAmt go to the amount helpers. Factor and the
                        ' quantities go to the quantity helpers, which finish by recalculating the
                        ' amount as well.
                        If _ColName.EndsWith("Cost") OrElse _ColName = "CostAmt" Then
                            If _IsE Then AmtCalcE(_ColName, e.RowIndex) Else AmtCalcI(_ColName, e.RowIndex)
                        Else
                            If _IsE Then QtyCalcE(_ColName, e.RowIndex) Else QtyCalcI(_ColName, e.RowIndex)
                        End If
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    Private Sub dgvEI_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvE.CellValidated, dgvI.CellValidated
        If Status <= 1 Then Exit Sub
        Dim _Grid As JS_GridX = sender
        ' A new line is added only after the last row is validated and has an ItemID.
        If e.RowIndex < _Grid.RowCount - 1 Then Exit Sub
        If JS_fIsNull(_Grid.Item("ItemID", e.RowIndex).Value, "").Equals("") OrElse _IsCalculating Then Exit Sub
        ' The new row's AcceptChanges makes Mono's grid validate the cell again; the flag keeps that from adding rows.
        _IsCalculating = True
        ' The new line gets its side's IsImport, the profile store and the previous OffsetID plus
        ' one.
        If sender Is dgvE Then DataAddRowE() Else DataAddRowI()
        _IsCalculating = False
    End Sub

    Private Sub dgvEI_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvE.Click, dgvE.Enter, dgvI.Click, dgvI.Enter
        ' An empty grid gets its first line on click or enter, but only in statuses above 1.
        If Status <= 1 OrElse CType(sender, JS_GridX).RowCount >= 1 Then Exit Sub
        ' When BefDetail returns False, no line is added.
        If Not BefDetail() Then Exit Sub
        If sender Is dgvE Then DataAddRowE() Else DataAddRowI()
    End Sub
#End Region

#Region "Combo"
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Column 1 of the object combo is copied in as the display name.
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        ' In status 1 or below, only the profile name is shown and the header fields are not
        ' overwritten.
        If Status <= 1 Then Exit Sub
        ' Setting nudiData raises nudiData_ValueChanged, which refreshes the name shown for it.
        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiData.ValueChanged
        ' Each numeric box shows the system list entry for its value, and each box uses its own
        ' list key.
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iIEStatus", nudiStatus.Value.ToString)
    End Sub
#End Region
End Class
