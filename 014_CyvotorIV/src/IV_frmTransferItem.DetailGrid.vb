' Keeps the quantity, conversion factor and cost columns of each detail-grid row consistent with
' one another, and fills or reloads grid rows from item, colour and dialog selections. Cell edits
' arrive in dgvDetail_CellValueChanged, which routes quantity columns to QtyCalc and cost columns
' to AmtCalc; QtyCalc always ends by calling AmtCalc, and AmtCalc always calls UnitCalc. These
' routines write back into grid cells, and those writes raise CellValueChanged again, so the
' shared _IsCalculating flag must be set around every call to them to stop the nested events. Most
' handlers do nothing while Status is 1 or lower.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Partial Public Class IV_frmTransferItem
    Inherits JS_Form

#Region "Tính toán số lượng và đơn giá"
    ''' <summary>
    ''' Recomputes the row's quantity columns after _ColName was edited, with VolQty = InvQty ×
    ''' Factor rounded by the unit VolUMID; e.g. InvQty 3 and Factor 2.5 give VolQty 7.5 before
    ''' rounding. It then reprices the row through AmtCalc so CostAmt follows the new InvQty.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, _
                  ByVal _iRow As Integer)
        With dgvDetail
            Dim _IsDimension As Boolean = CBool(.Item("IsDimension", _iRow).Value)

            ' In dimension mode Factor comes from the colour's Acreage, so VolQty is treated as
            ' the measured quantity and InvQty is derived from it.
            If _IsDimension Then 'Hệ Quy đổi
                Select Case _ColName
                    Case "Factor"
                        ' A new Factor keeps VolQty and re-derives InvQty; e.g. VolQty 10 and
                        ' Factor 0.5 give InvQty 20. The nested call also runs AmtCalc, which runs
                        ' once more below.
                        QtyCalc("VolQty", _iRow)
                    Case "InvQty"
                        .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(CStr(.Item("VolUMID", _iRow).Value), _
                                                                         CDec(.Item("InvQty", _iRow).Value * _
                                                                              .Item("Factor", _iRow).Value))
                    Case "VolQty"
                        ' With equal units the two quantities must match, so the factor is forced
                        ' to 1.
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(CStr(.Item("InvUMID", _iRow).Value), _
                                                                             CDec(.Item("VolQty", _iRow).Value))
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' A zero factor would divide by zero, so InvQty is set to 0 instead.
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(CStr(.Item("InvUMID", _iRow).Value), _
                                                                                 CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                            End If
                        End If
                End Select
            Else
                ' The factor is looked up again only when InvQty is edited or still zero; once
                ' InvQty is nonzero, a factor typed or derived earlier survives edits of VolQty
                ' and Factor.
                If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                    .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(CStr(.Item("ItemID", _iRow).Value), _
                                                                     CStr(.Item("InvUMID", _iRow).Value), _
                                                                     CStr(.Item("VolUMID", _iRow).Value), 1)
                End If

                Select Case _ColName
                    Case "InvQty", "Factor"
                        .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(CStr(.Item("VolUMID", _iRow).Value), _
                                                                         CDec(.Item("InvQty", _iRow).Value * _
                                                                              .Item("Factor", _iRow).Value))
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' With a fixed factor, VolQty drives InvQty and the factor never
                            ' changes.
                            If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = 0
                                Else
                                    .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(CStr(.Item("InvUMID", _iRow).Value), _
                                                                                     CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                                End If
                            Else
                                ' With a free factor, an empty InvQty is derived from VolQty;
                                ' otherwise InvQty is kept and the factor absorbs the change, e.g.
                                ' InvQty 4 and VolQty 10 give Factor 2.5.
                                If .Item("InvQty", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(CStr(.Item("InvUMID", _iRow).Value), _
                                                                                     CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                                Else
                                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                                End If
                            End If
                        End If
                End Select
            End If

            ' Quantities changed, so CostAmt is rebuilt from InvQty × InvCost and VolCost is
            ' derived from it again.
            AmtCalc("InvCost", _iRow)
        End With
    End Sub
    ''' <summary>
    ''' Derives the unit cost opposite to the column named, by dividing CostAmt by that unit's
    ''' quantity. For "InvCost" it fills VolCost: CostAmt 100 and VolQty 40 give VolCost 2.5. A zero
    ''' quantity gives a unit cost of 0.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer) ''Tính đơn giá 
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value ' Giá vốn Qui đổi
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value ' Giá vốn
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If
                ' When the amount itself changed, both unit costs are back-calculated from it.
                Case "CostAmt"
                    UnitCalc("InvCost", _iRow)
                    UnitCalc("VolCost", _iRow)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Applies an edited unit cost or amount. A unit cost sets CostAmt = quantity × cost, then the
    ''' other unit cost is derived from that amount; e.g. InvQty 4 and InvCost 25 give CostAmt 100,
    ''' and with VolQty 10 VolCost becomes 10.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost" 'Đơn giá
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value ' Thành tiền
                    UnitCalc("InvCost", _iRow)
                Case "VolCost"
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value ' Thành tiền Qui đổi
                    UnitCalc("VolCost", _iRow)
                ' An edited amount is kept as entered, and both unit costs are derived from it.
                Case "CostAmt"
                    UnitCalc("CostAmt", _iRow)
            End Select
        End With
    End Sub
#End Region

#Region "Nhóm sự kiện của DGV"
    ''' <summary>
    ''' Before a location cell is edited, its combo list is reloaded with only the locations of that
    ''' row's matching store, so side 1 and side 2 each filter by their own store. Header cells
    ''' (index -1) are ignored.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub

        Dim _StoreID As String
        With dgvDetail
            If .Columns(e.ColumnIndex).Name.Equals("LocationID1") Then
                _StoreID = CStr(.Item("StoreID1", e.RowIndex).Value)
                ComboCF.JS_sCFLocationList(.Columns("LocationID1"), _StoreID, True)

            ElseIf .Columns(e.ColumnIndex).Name.Equals("LocationID2") Then
                _StoreID = CStr(.Item("StoreID2", e.RowIndex).Value)
                ComboCF.JS_sCFLocationList(.Columns("LocationID2"), _StoreID, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Item and colour picks copy attributes from the combo's selected row into the current row;
    ''' quantity and cost edits start recalculation; edits of any other column are ignored.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged

        Dim _cbo As JS_GridColComboEx
        Dim _cboU As JS_GridColComboEx
        Dim _iColumnName As String

        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            _iColumnName = .Columns(e.ColumnIndex).Name
            Select Case _iColumnName
                Case "ItemID"
                    _cboU = .Columns(e.ColumnIndex)
                    ' With no selected row in the combo there is nothing to copy, so the row stays
                    ' unchanged.
                    If _cboU.SelectedIndex < 0 Then Exit Sub

                    .Item("ItemName", e.RowIndex).Value = _cboU.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _cboU.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _cboU.ColValue("VolUMID")
                    .Item("PkgUMID", e.RowIndex).Value = _cboU.ColValue("PkgUMID")
                    ' Both account columns start from the item's single InvAcctID.
                    .Item("InvAcctID1", e.RowIndex).Value = _cboU.ColValue("InvAcctID")
                    .Item("InvAcctID2", e.RowIndex).Value = _cboU.ColValue("InvAcctID")
                    .Item("iItem", e.RowIndex).Value = _cboU.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _cboU.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _cboU.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _cboU.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _cboU.ColValue("Factor")

                    ' This runs after InvUMID and VolUMID are set, so IsSameUM sees the new item's
                    ' units. The factor is locked when it is fixed or when the units are equal,
                    ' since then it must stay 1.
                    .Item("Factor", e.RowIndex).ReadOnly = If(CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUM(e.RowIndex), True, False)

                    ' The item's default store is used only when the profile supplies no store for
                    ' that side; otherwise the cell keeps its value.
                    If cmbProfileID.ColValue("StoreID1") = "" Then
                        .Item("StoreID1", e.RowIndex).Value = _cboU.ColValue("StoreID")

                    End If

                    If cmbProfileID.ColValue("StoreID2") = "" Then
                        .Item("StoreID2", e.RowIndex).Value = _cboU.ColValue("StoreID")

                    End If

                Case "ColorID"
                    _cbo = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("IsDimension", e.RowIndex).Value = _cbo.ColValue("IsDimension")
                    .Item("Acreage", e.RowIndex).Value = _cbo.ColValue("Acreage")
                    ' Factor is 1 / Acreage, e.g. Acreage 0.25 gives 4, and it is locked. A zero
                    ' or negative acreage leaves Factor unchanged, which avoids a division by
                    ' zero.
                    If CBool(.Item("IsDimension", e.RowIndex).Value) AndAlso .Item("Acreage", e.RowIndex).Value > 0 Then
                        .Item("Factor", e.RowIndex).Value = 1 / .Item("Acreage", e.RowIndex).Value
                        .Item("Factor", e.RowIndex).ReadOnly = True

                    End If

                ' These cases are listed only so that these columns reach the recalculation below
                ' instead of the Case Else exit.
                Case "Factor", "InvQty", "VolQty"
                Case "InvCost", "VolCost", "CostAmt"

                Case Else
                    Exit Sub

            End Select


            ' Item and colour changes pass the Select but stop here without recalculation.
            If _iColumnName = "Factor" _
            OrElse _iColumnName = "InvQty" _
            OrElse _iColumnName = "VolQty" _
            OrElse _iColumnName = "InvCost" _
            OrElse _iColumnName = "VolCost" _
            OrElse _iColumnName = "CostAmt" Then
                ' The calculation routines write cells that raise this event again; the flag makes
                ' those nested events return, and Finally clears it even if a calculation throws.
                If _IsCalculating Then Exit Sub
                _IsCalculating = True
                Try

                Select Case _iColumnName
                    Case "Factor", "InvQty", "VolQty"
                        QtyCalc(_iColumnName, e.RowIndex)

                    Case "InvCost", "VolCost", "CostAmt"
                        AmtCalc(_iColumnName, e.RowIndex)

                End Select
                Finally
                    _IsCalculating = False
                End Try
            End If
        End With

    End Sub
    ''' <summary>
    ''' A null unit is compared as an empty string, so a row with both units missing counts as
    ''' having the same unit.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return Funs.JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(Funs.JS_fIsNull(.Item("VolUMID", _Row).Value, ""))

        End With
    End Function

    ''' <summary>
    ''' When the last row is validated and has an item, a new row is appended, so a blank row stays
    ''' available for entry.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' The DBNull test comes first, because comparing DBNull with "" would fail.
            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then Exit Sub

            DataAddRow()
        End With

    End Sub
    ''' <summary>
    ''' Clicking an empty grid creates its first row, once BefDetail allows detail entry.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub

        DataAddRow()

    End Sub
    ''' <summary>
    ''' Does the same as the click handler when focus moves into an empty grid.
    ''' </summary>
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub

        DataAddRow()

    End Sub
#End Region
#Region "Nhóm sự kiện của nút lệnh"

    ''' <summary>
    ''' Opens the selection dialog with the branch, document date and nudiData value; only an OK
    ''' result loads the chosen session's rows.
    ''' </summary>
    Private Sub btnIST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIST.Click
        If Not BefDetail() Then Exit Sub

        Dim _Form As New IV_frmTransferItemIST()
        With _Form
            .BranchID = cmbBranchID.Text
            .DateBal = cldDocumentDate.Value
            .iData = CByte(nudiData.Value)
            If .ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ISTLoad(.RowID)
        End With
    End Sub
    ''' <summary>
    ''' Replaces the whole grid source with the rows the stored procedure returns for the session,
    ''' then recalculates the rows that have a fixed factor. The flag is set by hand so that the
    ''' cell writes do not re-enter the change handler.
    ''' </summary>
    Private Sub ISTLoad(ByVal _SessionID As String)
        _dtD = Data.JS_fReturnDataTable("IV_spStockTakingDetail_ExecIT", _
                                       New String() {"@SessionID"}, _
                                       New Object() {_SessionID}, True)

        dgvDetail.DataSource = _dtD

        With dgvDetail
            For _i As Integer = 0 To .RowCount - 1
                ' Rows without a fixed factor keep their loaded values untouched.
                If Not .Item("IsFixedFactor", _i).Value Then Continue For
                _IsCalculating = True
                QtyCalc("InvQty", _i)
                LockCell(_i)
                _IsCalculating = False
            Next
        End With
    End Sub
    ''' <summary>
    ''' Runs only when nudiStatus is 0 or less and the profile passes JS_fErrorPro. It loads the
    ''' detail rows for the barcode-read entry, this form's TransID and the selected object.
    ''' </summary>
    Private Sub btnIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIS.Click
        If nudiStatus.Value > 0 Then Exit Sub
        If Funs.JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub

        Dim _Form As New JS_frmBarcodeRead
        With _Form
            .TransID = "IS"
            If .ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            _dtD = Data.JS_fReturnDataTable("IV_spTransferItemDetail_ISID", _
                                            New String() {"@ISID", "@TransID", "@ObjectID"}, _
                                            New Object() {.EntryID, TransID, cmbObjectID.Text}, True)

            dgvDetail.DataSource = _dtD
            ' The first row's IRSMRowID is shown on the form; an empty result clears the label.
            If _dtD.Rows.Count > 0 Then lblIRSMRowID.Text = CStr(_dtD.Rows(0)("IRSMRowID")) Else lblIRSMRowID.Text = ""
            ' Each loaded row is locked, its quantities are recomputed from InvQty, and its
            ' destination store is taken from the profile.
            For i As Integer = 0 To dgvDetail.RowCount - 1
                _IsCalculating = True
                LockCell(i)
                QtyCalc("InvQty", i)
                dgvDetail.Item("StoreID2", i).Value = cmbProfileID.ColValue("StoreID2")
                _IsCalculating = False
            Next
            Subs.JS_sDelNone(_dtD, "ItemID")
        End With
    End Sub
    ''' <summary>
    ''' Only an OK result passes the selected RowID on to CFILoad.
    ''' </summary>
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        Dim _Form As New AL_frmItemSelected
        With _Form
            If .ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            CFILoad(.RowID)

        End With
    End Sub

#End Region

End Class
