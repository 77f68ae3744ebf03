' Keeps each row of the item grid consistent when one of its cells is edited, by recomputing the
' cells that depend on it. The routines form a chain. A quantity change reprices the row, then
' runs amount, discount, VAT and commission in that order, and also recomputes cost in the
' accounting grid. Every money value is held as an Orgl and a Base amount, converted with the
' currency in cmbOrglID and the rate in nudOrglRate. Changing the rate reruns the chain for every
' row. dgvAcct is read at the same row index as dgvItem, so the two grids' rows correspond by
' position.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Partial Public Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

    'Tự động tính toán lại giá trị cho hàng hiện tại
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' Each branch recomputes the quantity cells that depend on the named column, then falls
        ' through to the shared price, amount and cost steps below.
        With dgvItem
            Select Case _ColName
                ' A Factor change keeps VolQty and re-derives InvQty from it. For example, VolQty
                ' 12 with Factor 4 gives InvQty 3, before rounding for InvUMID.
                Case "Factor"
                    QtyCalc("VolQty", _iRow)
                Case "InvQty"
                    ' VolQty is InvQty times Factor, rounded by JS_fQtyRound for VolUMID; for
                    ' example, InvQty 3 with Factor 2.5 gives 7.5 before rounding.
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * _
                                                                                               .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When IsSameUM holds for the row, InvQty mirrors VolQty and Factor is forced
                    ' to 1.
                    If IsSameUM(_iRow) = True Then
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' A zero Factor would divide by zero, so InvQty is set to 0 instead.
                        If .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / _
                                                                                                       .Item("Factor", _iRow).Value)
                        End If
                    End If
            End Select
        End With
        ' The order matters: the price is set first, so that the amount chain started from InvUnit
        ' multiplies the new InvQty by the current price. Cost is recomputed after that.
        SellPrice(_iRow, False)
        AmtCalc("InvUnit", _iRow)
        CostCalc("InvCost", _iRow)
    End Sub
    'Tự động tính toán lại đơn giá cho hàng hiện tại
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvItem
            Select Case _ColName
                Case "InvUnit"
                    ' This branch derives VolUnit from the amount; for example, 300 / VolQty 12
                    ' gives 25. If VolQty is 0 and the amount is not, VolUnit becomes 0; if both
                    ' are 0, VolUnit is left unchanged.
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = 0
                    End If
                Case "VolUnit"
                    ' This mirrors the branch above and derives InvUnit from the amount and
                    ' InvQty, with the same zero handling.
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = 0
                    End If
                ' An amount edited directly updates both unit prices from it.
                Case "OrglAmtBefDisc"
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub
    'Tự động tính toán lại thành tiền cho hàng hiện tại
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvItem
            Select Case _ColName
                ' The amount is the edited unit price times its own quantity; the price in the
                ' other unit is then re-derived from that amount.
                Case "InvUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                    UnitCalc("InvUnit", _iRow)
                Case "VolUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value
                    UnitCalc("VolUnit", _iRow)
                Case "OrglAmtBefDisc"
                    UnitCalc("OrglAmtBefDisc", _iRow)
                ' A Base amount edit is converted to Orgl first. The Base recalculation after the
                ' Select is skipped for this case, so the typed Base value is not replaced.
                Case "BaseAmtBefDisc"
                    .Item("OrglAmtBefDisc", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefDisc", _iRow).Value, nudOrglRate.Value)
                    UnitCalc("OrglAmtBefDisc", _iRow)
            End Select
            If _ColName <> "BaseAmtBefDisc" Then
                .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
            End If
        End With
        ' The chain always continues from DiscPercent, so the percent is kept and the discount
        ' amount follows the new amount.
        DiscCalc("DiscPercent", _iRow)
    End Sub
    'Tự động tính toán lại thành tiền chiết khấu cho hàng hiện tại
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvItem
            Select Case _ColName
                Case "DiscPercent"
                    ' The discount is amount times percent / 100, rounded to _AP.DecOrgl decimals;
                    ' for example, 300 at 5% gives 15.
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round((.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
' This label is also reached by GoTo from the BaseAmtDisc branch. It derives the percent back from
' the amount, so 15 of 300 gives 5. A zero amount gives 0%.
case_OrglAmtDisc:
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
                Case "BaseAmtDisc"
                    .Item("OrglAmtDisc", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtDisc", _iRow).Value, nudOrglRate.Value)
                    GoTo case_OrglAmtDisc
            End Select
            ' The Base discount is re-derived from the Orgl discount on every path through this
            ' method.
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        VATCalc("VATID", _iRow)
    End Sub
    'Tự động tính toán lại thành tiền thuế, tiền sau thuế
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvItem
            Select Case _ColName
                Case "VATID"
                    ' VAT is computed on the Base net amount, which is the Base amount before
                    ' discount minus the Base discount. IsOrgl False makes the results land in the
                    ' Base columns.
                    Dim _Cal As New JS_VATCalc
                    _Cal.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _Cal.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _Cal.IsOrgl = False

                    _Cal.Calc()

                    .Item("BaseAmtBefVAT", _iRow).Value = _Cal.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _Cal.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _Cal.AmtAftVAT
                ' A hand-edited Base VAT only re-adds the after-VAT total; the before-VAT amount
                ' is kept.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
                Case "OrglAmtVAT"
                    .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
            End Select
            ' After the Select, the Orgl VAT columns are derived from the Base ones, and the Orgl
            ' total is their sum.
            .Item("OrglAmtBefVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
        ' Commission is the last step of the amount chain and is recomputed from the unit
        ' commission.
        ComCalc("ComUnit", _iRow)
    End Sub
    'Tự động tính toán lại hoa hồng cho hàng hiện tại
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvItem
            Select Case _ColName
                Case "ComUnit"
                    ' The commission amount is InvQty times ComUnit, rounded to _AP.DecOrgl; for
                    ' example, 3 × 2.5 gives 7.5.
                    .Item("ComOrglAmt", _iRow).Value = Decimal.Round(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value, _AP.DecOrgl)
                Case "ComOrglAmt"
' This label is shared with ComBaseAmt through GoTo. The unit commission is derived back from the
' amount, and is 0 when InvQty is 0.
case_ComOrglAmt:
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("ComUnit", _iRow).Value = 0
                    End If
                Case "ComBaseAmt"
                    .Item("ComOrglAmt", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("ComBaseAmt", _iRow).Value, nudOrglRate.Value)
                    GoTo case_ComOrglAmt
            End Select
            ' The Base commission is always converted from the Orgl commission.
            .Item("ComBaseAmt", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("ComOrglAmt", _iRow).Value, nudOrglRate.Value)
        End With
    End Sub
    'Tự động tính toán lại giá vốn
    Private Sub CostCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' Cost cells live in dgvAcct, but the quantities come from dgvItem at the same row index.
        With dgvAcct
            Select Case _ColName
                Case "InvCost"
                    ' The cost amount comes from the inventory-unit cost; the volume-unit cost is
                    ' then derived from that amount.
                    .Item("AmtCost", _iRow).Value = dgvItem.Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCost("InvCost", _iRow)
                Case "VolCost"
                    .Item("AmtCost", _iRow).Value = dgvItem.Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCost("VolCost", _iRow)
                Case "AmtCost"
                    UnitCost("AmtCost", _iRow)
            End Select
        End With
    End Sub
    'Tự động tính toán lại đơn giá vốn
    Private Sub UnitCost(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvAcct
            Select Case _ColName
                Case "InvCost"
                    ' A zero quantity always gives a zero cost here, unlike UnitCalc, which leaves
                    ' the price unchanged when the amount is also 0.
                    If dgvItem.Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("AmtCost", _iRow).Value / dgvItem.Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If dgvItem.Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("AmtCost", _iRow).Value / dgvItem.Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If
                ' An edited cost amount updates both unit costs.
                Case "AmtCost"
                    UnitCost("InvCost", _iRow)
                    UnitCost("VolCost", _iRow)
            End Select
        End With
    End Sub

    Private Sub nudOrglRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        ' The handler does nothing while Status is 1 or less.
        If Status <= 1 Then Exit Sub

        Dim I As Integer
        With dgvItem
            ' Each row is rerun from InvUnit, so unit prices are kept while every Orgl/Base
            ' conversion picks up the new rate. Summary then refreshes the totals.
            For I = 0 To .RowCount - 1
                AmtCalc("InvUnit", I)
            Next
            .Summary()
        End With
    End Sub

#Region "Event Handles"

    Private Sub dgvItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellClick
        ' Clicks on header cells, which have a negative index, are ignored, as are clicks while
        ' Status is 1 or less.
        If Status <= 1 OrElse _
            e.ColumnIndex < 0 OrElse _
            e.RowIndex < 0 Then Exit Sub

        ' _RowID and _iItem are recorded on any cell click, before the UMID column filter below.
        _RowID = dgvItem.Item("RowID", e.RowIndex).Value
        _iItem = dgvItem.Item("iItem", e.RowIndex).Value

        With dgvItem
            ' The dialog opens only for a row with an ItemID and a nonzero iItem, and only when
            ' the column name contains "UMID".
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") OrElse _
                .Item("iItem", e.RowIndex).Value = 0 OrElse _
                Not .Columns(e.ColumnIndex).Name.Contains("UMID") Then Exit Sub

            Dim _Form As New SI_frmSellingItemCZS

            _Form.RowID = .Item("RowID", e.RowIndex).Value
            _Form.ObjectID = cmbCusObjectID.Text
            _Form.BranchID = cmbBranchID.Text
            _Form.SellDate = cldDocumentDate.Value
            _Form.OrglID = cmbOrglID.Text
            _Form.OrglRate = nudOrglRate.Value
            _Form.ItemID = .Item("ItemID", e.RowIndex).Value
            _Form.ItemName = .Item("ItemName", e.RowIndex).Value
            _Form.InvUMID = .Item("InvUMID", e.RowIndex).Value
            _Form.VolUMID = .Item("VolUMID", e.RowIndex).Value
            _Form.ColorID = .Item("ColorID", e.RowIndex).Value
            _Form.DLength = .Item("Length", e.RowIndex).Value
            _Form.DWidth = .Item("Width", e.RowIndex).Value
            _Form.InvQty = .Item("InvQty", e.RowIndex).Value
            _Form.VolQty = .Item("VolQty", e.RowIndex).Value
            ' Account and store values come from columns of the selected profile in cmbProfileID.
            _Form.CostAcctID = cmbProfileID.ColValue("AcctID2")
            _Form.SaleAcctID = cmbProfileID.ColValue("AcctID3")
            _Form.DiscAcctID = cmbProfileID.ColValue("AcctID4")
            _Form.StoreID = cmbProfileID.ColValue("StoreID1")
            ' The inventory account is read from dgvAcct at the same row index as the clicked item
            ' row.
            _Form.InvAcctID = dgvAcct.Item("InvAcctID", e.RowIndex).Value

            ' The dialog receives _dtD itself, so edits made there act on the form's detail table.
            _Form.DataDetail = _dtD

            If _Form.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' On OK, _dtD is passed to JS_sDelZero with the InvQty column, and then LockCell
                ' is called.
                JS_sDelZero(_dtD, "InvQty")

                LockCell()
            End If
        End With
    End Sub

#End Region
End Class
