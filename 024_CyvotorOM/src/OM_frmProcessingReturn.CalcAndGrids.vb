' Recalculates quantities, unit costs, amounts and VAT on the rows of two grids, dgvF and dgvM, as
' the user edits cells, and fills invoice fields when the object combo changes. Each grid's
' CellValueChanged handler picks a calculation routine by the edited column's name. Those routines
' write derived cells back into the same row, which raises CellValueChanged again, so the shared
' _IsCalculating flag makes the nested events return at once. Quantity routines end by recomputing
' a unit cost, amount routines derive the other unit cost, and dgvF price edits finish with a VAT
' split. Quantity edits and row deletions on dgvF set _IsFChange.
Imports Cyvotor.Libs.ShareClass
Imports Cyvotor.CZ
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Report_NM
Partial Public Class OM_frmProcessingReturn
    Inherits Cyvotor.Libs.JS_Form

    '费用行的金额计算 - 已确认未价格化的货物入库
    Private Sub AmtCalcGC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvUnit"
                    ' The amount is quantity times unit price, rounded to _AP.DecBase decimals;
                    ' for example InvQty 3 and InvUnit 2.5 give 7.5. UnitCalcGC is then told which
                    ' column drove the change.
                    .Item("BaseAmtBefVAT", _iRow).Value = _
                        Decimal.Round(CDec(.Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value), _AP.DecBase)
                    UnitCalcGC("InvUnit", _iRow)
                Case "VolUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = _
                        Decimal.Round(CDec(.Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value), _AP.DecBase)
                    UnitCalcGC("VolUnit", _iRow)
                ' A direct amount edit keeps the amount as typed and only passes it on to
                ' UnitCalcGC.
                Case "BaseAmtBefVAT"
                    UnitCalcGC("BaseAmtBefVAT", _iRow)
            End Select
        End With
        ' This runs for every column, including ones not matched above, so the VAT split is
        ' rebuilt from BaseAmtBefVAT last, after any unit recalculation.
        VATCalc("BaseAmtBefVAT", _iRow)
    End Sub
    '费用行的金额计算 - 已确认未价格化的货物入库
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "VATID", "BaseAmtBefVAT"
                    ' JS_VATCalc receives the VAT code (empty when the cell is null) and the
                    ' before-VAT amount, with IsOrgl False. Its results overwrite all three amount
                    ' cells, so BaseAmtBefVAT itself may be replaced by the value Calc returns.
                    Dim _JS_VATCalc As New JS_VATCalc
                    _JS_VATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _JS_VATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefVAT", _iRow).Value)
                    _JS_VATCalc.IsOrgl = False
                    _JS_VATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _JS_VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _JS_VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _JS_VATCalc.AmtAftVAT
                ' A manual VAT edit bypasses the VAT code and only re-adds the total; for example
                ' a before-VAT amount of 100 and VAT of 10 give 110.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
        End With
    End Sub
    '入库明细的单价计算 - 已确认未价格化的货物入库
    Private Sub UnitCalcC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvCost"
                    ' Unit costs are derived from the total, not from each other. For example
                    ' CostAmt 100 over VolQty 4 gives VolCost 25, and a zero quantity yields 0
                    ' instead of dividing.
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                ' This is the mirror case: VolCost is kept and InvCost is derived from CostAmt
                ' over InvQty.
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If
                ' A new total refreshes both unit costs in turn.
                Case "CostAmt"
                    UnitCalcC("InvCost", _iRow)
                    UnitCalcC("VolCost", _iRow)
            End Select
        End With
    End Sub
    '入库明细的金额计算 - 已确认未价格化的货物入库
    Private Sub AmtCalcC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvCost"
                    ' Editing one unit cost sets the total from that unit's quantity, and the
                    ' other unit cost is then derived from the new total, with no rounding. For
                    ' example InvQty 2 at InvCost 50 gives CostAmt 100, and with VolQty 4 that
                    ' gives VolCost 25.
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalcC("InvCost", _iRow)
                Case "VolCost"
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalcC("VolCost", _iRow)
                Case "CostAmt"
                    UnitCalcC("CostAmt", _iRow)
            End Select
        End With
    End Sub
    '物料数量重新计算
    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvM
            ' Factor is reloaded from JS_fUMFactor for the item and its two units whenever InvQty
            ' is edited or InvQty is still zero. A typed Factor therefore survives only while
            ' InvQty is non-zero.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("MItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1D)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' VolQty follows InvQty times Factor, rounded by JS_fQtyRound for the VolUMID
                    ' unit; for example 2 at factor 12 gives 24 before that rounding.
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When IsSameUMM is true for the row, the two quantities are kept equal and
                    ' the factor is set to 1.
                    If IsSameUMM(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' With a fixed factor, InvQty is derived back as VolQty over Factor, and a
                        ' zero factor forces InvQty to 0.
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' Without a fixed factor, an InvQty of zero is derived from the
                            ' factor. A non-zero InvQty is kept and Factor is re-derived instead;
                            ' for example VolQty 30 over InvQty 2 gives 15.
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
            ' After any quantity change, only VolCost is recomputed, from the unchanged CostAmt;
            ' InvCost and the total are left as they were.
            UnitCalcM("InvCost", _iRow)
        End With
    End Sub
    '物料单价计算
    Private Sub UnitCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        ' This is the same derivation as UnitCalcC, on dgvM rows: each unit cost comes from
        ' CostAmt over its own quantity, and a zero quantity gives 0.
        With dgvM
            Select Case _ColName
                Case "InvCost"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If
                Case "CostAmt"
                    UnitCalcM("InvCost", _iRow)
                    UnitCalcM("VolCost", _iRow)
            End Select
        End With
    End Sub
    '物料金额计算
    Private Sub AmtCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        ' This matches AmtCalcC, on dgvM: the edited unit cost and its quantity set CostAmt, and
        ' the other unit cost is then derived from that total.
        With dgvM
            Select Case _ColName
                Case "InvCost"
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalcM("InvCost", _iRow)
                Case "VolCost"
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalcM("VolCost", _iRow)
                Case "CostAmt"
                    UnitCalcM("CostAmt", _iRow)
            End Select
        End With
    End Sub

    '费用行的位置
    Private Sub dgvF_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellEnter
        ' Nothing happens while Status is 1 or lower, or for header cells with a negative index.
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvF
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            ' Entering a LocationID cell reloads that shared column's dropdown with the locations
            ' of the row's StoreID. The list is therefore rebuilt on every entry to match the
            ' current row.
            Dim _StoreID$ = .Item("StoreID", e.RowIndex).Value, _JS_GridColComboEx As JS_GridColComboEx = .Columns("LocationID")
            ComboCF.JS_sCFLocationList(_JS_GridColComboEx, _StoreID, True)
        End With
    End Sub
    '费用行的修改
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvF
            ' Changes raised while the grid has no current cell are ignored.
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName$ = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt", "InvUnit", "VolUnit", _
                     "VATID", "BaseAmtBefVAT", "BaseAmtVAT"
                    ' The calculators write back into this grid, which raises this event again.
                    ' The flag turns those nested calls into no-ops, and Finally clears it even if
                    ' a calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _ColName
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalcF(_ColName, e.RowIndex)
                                ' Only quantity edits set _IsFChange here; cost, price and VAT
                                ' edits do not.
                                _IsFChange = True
                            Case "InvCost", "VolCost", "CostAmt"
                                AmtCalcC(_ColName, e.RowIndex)
                            Case "InvUnit", "VolUnit", "BaseAmtBefVAT"
                                AmtCalcGC(_ColName, e.RowIndex)
                            Case "VATID", "BaseAmtVAT"
                                VATCalc(_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub
    Private Sub dgvF_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserDeletedRow
        ' A user deleting a row also marks dgvF as changed.
        _IsFChange = True
    End Sub
    '物料行的位置
    Private Sub dgvM_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellEnter
        ' This is the same location-list refresh as dgvF_CellEnter, applied to dgvM rows.
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvM
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _StoreID$ = .Item("StoreID", e.RowIndex).Value, _JS_GridColComboEx As JS_GridColComboEx = .Columns("LocationID")
            ComboCF.JS_sCFLocationList(_JS_GridColComboEx, _StoreID, True)
        End With
    End Sub
    '物料行的修改
    Private Sub dgvM_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvM
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName$ = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "Factor", "InvQty", "VolQty", _
                    "InvCost", "VolCost", "CostAmt"
                    ' This uses the same reentry guard as the dgvF handler; dgvM has no price or
                    ' VAT columns and sets no change flag.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _ColName
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalcM(_ColName, e.RowIndex)
                            Case "InvCost", "VolCost", "CostAmt"
                                AmtCalcM(_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' The object name is shown in every state, but the invoice fields below are copied from
        ' the selected object only when Status is above 1.
        txtObjectName.Text = cmbObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        txtInvName.Text = cmbObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbObjectID.ColValue("Address")
        txtTaxCode.Text = cmbObjectID.ColValue("TaxCode")
        txtInvForm.Text = cmbObjectID.ColValue("InvForm")
        txtInvCode.Text = cmbObjectID.ColValue("InvCode")
        txtInvSeri.Text = cmbObjectID.ColValue("InvSeri")
        cmbDebtAcctID.Text = cmbObjectID.ColValue("DebtPayAcctID")
        ' The IsNoneVAT column is used as a Boolean. When it is true, chkIsNoneVAT is ticked and
        ' chkIsPost is cleared; when it is false, both are left as they were.
        If cmbObjectID.ColValue("IsNoneVAT") Then
            chkIsNoneVAT.Checked = True
            chkIsPost.Checked = False
        End If
        ' When lblPMID holds any text, changing the object empties every row of _dtF.
        If Not lblPMID.Text.Equals("") Then _dtF.Rows.Clear()
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        ' Each spinner shows the name looked up for its value in a system list, here keyed iData.
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        ' The status spinner uses the iIEStatus list rather than a list named after the control.
        txtiStatusName.Text = JS_fSystemListGet("iIEStatus", nudiStatus.Value.ToString)
    End Sub

End Class
