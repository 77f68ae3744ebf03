' Drives the purchasing order form's detail grid, its header combos and its buttons that import
' order lines. Cell edits are routed by column name: picking an item or colour copies that row's
' attributes from the combo column and calls BuyPrice, while quantity, amount, discount and tax
' columns go to a matching calculation helper. The shared _IsCalculating flag blocks the cell
' changes those helpers write from starting another calculation. The PQ, PR and barcode imports
' each merge stored-procedure rows into _dtD, rebind the grid, rerun QtyCalc on rows, then call
' JS_sDelNone and LockCell. Most handlers do nothing while Status is 1 or less.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Partial Public Class PI_frmPurchasingOrder
    Inherits JS_Form

#Region "Grid"
    ''' <summary>
    ''' On Error sends any runtime error to KetThuc, which clears _IsCalculating so later edits are
    ''' not blocked. The error itself is swallowed.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        On Error GoTo KetThuc
        ' A negative column index has no column name to dispatch on.
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        Dim ColName As String
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            ColName = .Columns(e.ColumnIndex).Name
            Select Case ColName
                Case "ItemID"
                    Dim cmbItemID As JS_GridColComboEx
                    cmbItemID = .Columns(e.ColumnIndex)
                    ' With no selected combo row there are no attributes to copy, so the row keeps
                    ' its earlier values.
                    If cmbItemID.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cmbItemID.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cmbItemID.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cmbItemID.ColValue("VolUMID")
                    ' A non-empty StoreID1 on the selected profile overrides the item's own
                    ' StoreID for every line added under that profile.
                    If String.Compare(cmbProfileID.ColValue("StoreID1"), "") = 0 Then
                        .Item("StoreID", e.RowIndex).Value = cmbItemID.ColValue("StoreID")
                    Else : .Item("StoreID", e.RowIndex).Value = cmbProfileID.ColValue("StoreID1")
                    End If
                    .Item("VATID", e.RowIndex).Value = cmbItemID.ColValue("InVATID")

                    .Item("iItem", e.RowIndex).Value = cmbItemID.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cmbItemID.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cmbItemID.ColValue("IsSize")

                    .Item("IsFixedFactor", e.RowIndex).Value = cmbItemID.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = cmbItemID.ColValue("Factor")
                    ' Factor stays editable only when the item has no fixed factor and its two
                    ' unit IDs differ. For example, IsFixedFactor False with InvUMID "A" and
                    ' VolUMID "B" gives ReadOnly False. If either condition fails, the cell is
                    ' locked.
                    .Item("Factor", e.RowIndex).ReadOnly = _
                            If(Not CBool(.Item("IsFixedFactor", e.RowIndex).Value) AndAlso Not IsSameUM(e.RowIndex), False, True)

                    ' Repricing comes after the units, store and factor are filled in, so BuyPrice
                    ' sees the new item's values.
                    BuyPrice(e.RowIndex, False)
                Case "ColorID", "ItemSize"
                    If ColName.Equals("ColorID") Then
                        Dim cmbColorID As JS_GridColComboEx
                        cmbColorID = .Columns(e.ColumnIndex)
                        If cmbColorID.SelectedIndex < 0 Then Exit Sub
                        .Item("IsDimension", e.RowIndex).Value = cmbColorID.ColValue("IsDimension")
                        .Item("Acreage", e.RowIndex).Value = cmbColorID.ColValue("Acreage")
                        ' A dimensioned colour with positive Acreage fixes Factor to its
                        ' reciprocal. Acreage 4 gives Factor 0.25, which is then locked. An
                        ' Acreage of 0 skips this branch, which avoids dividing by zero.
                        If CBool(.Item("IsDimension", e.RowIndex).Value) AndAlso .Item("Acreage", e.RowIndex).Value > 0 Then
                            .Item("Factor", e.RowIndex).Value = 1 / .Item("Acreage", e.RowIndex).Value
                            .Item("Factor", e.RowIndex).ReadOnly = True
                        End If
                    End If

                    ' ItemSize changes reach this point without the colour lookup and only reprice
                    ' the row.
                    BuyPrice(e.RowIndex, False)
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "OrglAmtBefDisc", _
                        "DiscPercent", "OrglAmtDisc", "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", _
                        "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt", "VATID", "BaseAmtVAT", "OrglAmtVAT"
                    ' The calculation helpers write other cells in this row, and each write raises
                    ' CellValueChanged again. While the flag is set, those nested events exit here
                    ' instead of starting another calculation.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Select Case ColName
                        Case "Factor", "InvQty", "VolQty"
                            QtyCalc(ColName, e.RowIndex)
                        Case "InvCost", "VolCost", "OrglAmtBefDisc"
                            AmtCalc(ColName, e.RowIndex)
                        Case "DiscPercent", "OrglAmtDisc"
                            DiscCalc(ColName, e.RowIndex)
                        Case "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt"
                            ExciseCalc(ColName, e.RowIndex)
                        Case "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt"
                            ImpTaxCalc(ColName, e.RowIndex)
                        Case "VATID", "BaseAmtVAT", "OrglAmtVAT"
                            VATCalc(ColName, e.RowIndex)
                    End Select
                    ' Reset only on the normal path. If an error occurs, KetThuc does the reset
                    ' instead.
                    _IsCalculating = False
                Case "Date1"
                    ' Only whole days are compared. If Date1 is the 10th and Date2 the 5th,
                    ' DateDiff returns -5, so Date2 is raised to the 10th. This keeps Date1 from
                    ' falling after Date2.
                    If DateDiff(DateInterval.Day, _
                                CDate(.Item("Date1", e.RowIndex).Value), _
                                CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    ' This mirrors the Date1 case. When Date2 is moved before Date1, Date1 is
                    ' lowered to match.
                    If DateDiff(DateInterval.Day, _
                                CDate(.Item("Date1", e.RowIndex).Value), _
                                CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If
            End Select
        End With
        Exit Sub
' Reached only by the On Error jump. The earlier Exit Sub keeps normal runs from falling through
' to it.
KetThuc: _IsCalculating = False
    End Sub

    ''' <summary>
    ''' The two unit IDs are compared as strings, with JS_fIsNull supplying "" as the fallback for
    ''' each. A row with both units empty therefore counts as the same unit.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, ""))
        End With
    End Function

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only validating the last row can append a row. This keeps the grid at one trailing
            ' blank row instead of adding one per edit.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' The inverted If exits when ItemID is DBNull or empty. AndAlso keeps a DBNull value
            ' from being compared with "".
            If .Item("ItemID", e.RowIndex).Value IsNot DBNull.Value AndAlso _
                Not .Item("ItemID", e.RowIndex).Value = "" Then Else Exit Sub
            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' Click and Enter both seed an empty grid with its first row, but only when BefDetail returns
    ''' True.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub
#End Region


#Region "Combobox"
    Private Sub cmbBranchID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBranchID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' A non-empty DevAddress from JS_Signer supplies both the delivery address and the
        ' receiver. Otherwise the branch address is used and the receiver is left as it was.
        Dim _Signer As New JS_Signer
        If _Signer.DevAddress.Equals("") Then
            txtDevAddress.Text = cmbBranchID.ColValue("BranchAddress")
        Else
            txtDevAddress.Text = _Signer.DevAddress
            txtDevReceiver.Text = _Signer.Receiver
        End If
    End Sub

    Private Sub cmbVenObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVenObjectID.SelectedIndexChanged
        ' The vendor name is refreshed even when viewing a record. The defaults below are applied
        ' only while editing.
        txtVenObjectName.Text = cmbVenObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' Invoice object, payment terms, delivery nation and delivery name all default from the
        ' chosen vendor.
        cmbInvObjectID.Text = cmbVenObjectID.Text
        cmbPaymentID.Text = cmbVenObjectID.ColValue("PaymentID")
        cmbDevNationID.Text = cmbVenObjectID.ColValue("NationID")
        txtDevName.Text = txtVenObjectName.Text

        ' A non-empty lblPRID means the lines were imported. Changing the vendor then discards all
        ' detail rows.
        If Not lblPRID.Text.Equals("") Then _dtD.Rows.Clear()
    End Sub

    Private Sub cmbVenObjectID_DataChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVenObjectID.DataChanged
        ' The invoice-object combo is reloaded whenever the vendor combo's data changes, so both
        ' lists stay in step.
        cmbInvObjectID.ReLoad()
    End Sub

    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
    End Sub

    Private Sub cmbBuymanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBuymanID.SelectedIndexChanged
        txtSalemanName.Text = cmbBuymanID.ColValue(1)
    End Sub

    Private Sub nudiPOType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiPOType.ValueChanged
        txtiPOTypeName.Text = JS_fSystemListGet("iPOType", nudiPOType.Value.ToString)
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iPOStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' The rate is first taken from ToDayRate. For the base currency _AP.BaseID it is forced to
        ' 1 and locked.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1 : nudOrglRate.Enabled = False
        Else : nudOrglRate.Enabled = True
        End If
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' The profile supplies the default currency and PO type.
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        nudiPOType.Text = cmbProfileID.ColValue("iType")
    End Sub

#End Region


#Region "Click"
    ''' <summary>
    ''' The dialog is filtered by the current vendor and currency. On OK the payment terms are set,
    ''' the lines are loaded, and lblPRID is set last, after LoadPQ.
    ''' </summary>
    Private Sub btnPQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPQ.Click
        If BefDetail() = False Then Exit Sub
        Dim frm As New PI_frmPurchasingOrderPQ()
        With frm
            .VenObjectID = cmbVenObjectID.Text
            .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) = DialogResult.OK Then
                Dim row As DataRow
                row = .RowSelected
                If row IsNot Nothing Then cmbPaymentID.Text = JS_fIsNull(row("PaymentID"), "")
                LoadPQ(.RowID)
                If row IsNot Nothing Then lblPRID.Text = row("PRID")
            End If
        End With
    End Sub

    Private Sub LoadPQ(ByVal _SessionID As String)
        ' The row count is captured before the merge, so the loop below recalculates only the
        ' appended rows.
        Dim temp As Integer = dgvDetail.RowCount
        Dim _dtTmp As New DataTable
        _dtTmp = JS_fReturnDataTable("PI_spPurchasingOrderDetail_PQ", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' With MissingSchemaAction.Ignore, columns returned by the procedure that _dtD lacks are
        ' dropped rather than added.
        _dtD.Merge(_dtTmp, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        For k As Integer = temp To dgvDetail.RowCount - 1
            ' The flag is raised around each QtyCalc so the cells it writes do not start
            ' calculations through CellValueChanged.
            _IsCalculating = True
            QtyCalc("InvQty", k)
            _IsCalculating = False
        Next
        ' JS_sDelNone runs after recalculation and before LockCell, so LockCell acts on the rows
        ' left in _dtD.
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub

    Private Sub btnPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR.Click
        If BefDetail() = False Then Exit Sub
        Dim frm As New PI_frmPurchasingOrderPR()
        With frm
            If .ShowDialog(Me) = DialogResult.OK Then
                Dim row As DataRow
                row = .RowSelected
                ' Buyer and executor are copied from the selected request row before its lines are
                ' loaded.
                If row IsNot Nothing Then
                    cmbBuymanID.Text = JS_fIsNull(row("BuymanID"), "")
                    cmbExecutorID.Text = JS_fIsNull(row("ExecutorID"), "")
                End If
                LoadPR(.RowID)
                If row IsNot Nothing Then lblPRID.Text = row("DocumentID")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same steps as LoadPQ, but it calls the PR detail procedure with the dialog's RowID.
    ''' </summary>
    Private Sub LoadPR(ByVal _SessionID As String)
        Dim temp As Integer = dgvDetail.RowCount
        Dim _dtTmp As New DataTable
        _dtTmp = JS_fReturnDataTable("PI_spPurchasingOrderDetail_PR", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        _dtD.Merge(_dtTmp, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        For k As Integer = temp To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", k)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub

    Private Sub btnPRID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPRID.Click
        Dim frm As New JS_frmBarcodeRead
        With frm
            ' The reader is opened with TransID "PR". The EntryID it returns feeds both PRInfo and
            ' LoadBC.
            .TransID = "PR"
            If .ShowDialog(Me) = DialogResult.OK Then
                PRInfo(.EntryID)
                LoadBC(.EntryID)
                ' Unlike the PR and PQ imports, lblPRID is cleared here, so a later vendor change
                ' does not clear these lines.
                lblPRID.Text = ""
            End If
        End With
    End Sub

    Private Sub LoadBC(ByVal _PRID As String)
        JS_sWait(True, "Vui lòng đợi . . .")
        Dim _dtTmp As New DataTable

        _dtTmp = JS_fReturnDataTable("PI_spPurchasingOrderDetail_PRID", New String() {"@PRID"}, New Object() {_PRID}, True)
        _dtD.Merge(_dtTmp, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        ' Unlike LoadPQ and LoadPR, this loop starts at 0 and recalculates every row, including
        ' rows present before the merge.
        For k As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", k)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
        ' The wait indicator shown at the start is closed only here, after LockCell.
        JS_sWait(False, "")
    End Sub

#End Region


End Class
