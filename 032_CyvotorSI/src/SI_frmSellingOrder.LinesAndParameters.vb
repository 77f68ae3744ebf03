' Drives the detail grid and header fields of a selling order form. Picking an item in a row
' copies that item's defaults into the row and reprices it. Editing a quantity, amount, discount,
' VAT or commission cell sends the row to one calculation helper, with the shared _IsCalculating
' flag blocking re-entry while that helper writes back into the grid. Header combos fill dependent
' fields, and nothing but display names changes while Status is 1 or less. Quotation lines are
' merged into the shared _dtD table, then every newly added row is recalculated through QtyCalc
' and LockCell is called.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.CZ

Partial Public Class SI_frmSellingOrder
    Inherits JS_Form

#Region "Grid Detail"
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Any runtime error jumps to Exitsub, which clears _IsCalculating so that later edits are
        ' not silently ignored.
        On Error GoTo Exitsub
        ' Negative column indexes, a Status of 1 or less, and a grid with no current cell all
        ' leave the row untouched.
        If (e.ColumnIndex < 0) OrElse (Status <= 1) OrElse (dgvDetail.CurrentCell Is Nothing) Then Exit Sub
        Dim _ColName As String = dgvDetail.Columns(e.ColumnIndex).Name
        Select Case _ColName
            Case "ItemID"
                ' The combo column exposes the selected item's source row through ColValue, so
                ' each default is read from that row by column name.
                Dim _Col As JS_GridColComboEx = dgvDetail.Columns(e.ColumnIndex)
                If _Col.SelectedIndex < 0 Then Exit Sub
                With dgvDetail
                    .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                    ' The item's own store is copied only when the profile's StoreID1 column is an
                    ' empty string; otherwise StoreID keeps its current value.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = _Col.ColValue("StoreID")
                    .Item("VATID", e.RowIndex).Value = _Col.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = _Col.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Col.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _Col.ColValue("Factor")
                    ' Factor is locked when the item has a fixed factor or both units match, for
                    ' example InvUMID "KG" and VolUMID "KG".
                    .Item("Factor", e.RowIndex).ReadOnly = (.Item("IsFixedFactor", e.RowIndex).Value OrElse (IsSameUM(e.RowIndex)))
                    SellPrice(e.RowIndex)
                End With
            Case "ColorID", "ItemSize"
                SellPrice(e.RowIndex)
            Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", _
            "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                ' The calculation helpers write other cells of the same row, which raises this
                ' event again, so the flag makes those nested events return and only the cell the
                ' user edited drives the calculation.
                If _IsCalculating Then Exit Sub
                _IsCalculating = True
                Select Case _ColName
                    Case "Factor", "InvQty", "VolQty"
                        QtyCalc(_ColName, e.RowIndex)
                    Case "InvUnit", "VolUnit", "OrglAmtBefDisc"
                        AmtCalc(_ColName, e.RowIndex)
                    Case "DiscPercent", "OrglAmtDisc"
                        DiscCalc(_ColName, e.RowIndex)
                    Case "VATID", "BaseAmtVAT"
                        VATCalc(_ColName, e.RowIndex)
                    Case "ComUnit", "ComOrglAmt"
                        ComCalc(_ColName, e.RowIndex)
                End Select
                _IsCalculating = False
            ' If Date1 moves past Date2, Date2 is pulled up to it: Date1 on the 10th and Date2 on
            ' the 8th gives a DateDiff of -2, so Date2 becomes the 10th.
            Case "Date1"
                With dgvDetail
                    If DateDiff(DateInterval.Day, CDate(.Item("Date1", e.RowIndex).Value), CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                End With
            ' This is the mirror rule: an earlier Date2 drags Date1 back, keeping Date1 never
            ' after Date2.
            Case "Date2"
                With dgvDetail
                    If DateDiff(DateInterval.Day, CDate(.Item("Date1", e.RowIndex).Value), CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                End With
        End Select
        Exit Sub
Exitsub:
        _IsCalculating = False
    End Sub
    ''' <summary>
    ''' Uses a case-sensitive ordinal comparison of the two unit IDs, so "kg" and "KG" count as
    ''' different units.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            If String.Compare(CStr(.Item("InvUMID", _Row).Value), CStr(.Item("VolUMID", _Row).Value)) = 0 Then Return True
            Return False
        End With
    End Function
    ''' <summary>
    ''' A new row is appended only after the last row validates with a non-empty ItemID, so the grid
    ''' grows one row at a time.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < dgvDetail.RowCount - 1 Then Exit Sub
            If Not ((.Item("ItemID", e.RowIndex).Value IsNot DBNull.Value) AndAlso (.Item("ItemID", e.RowIndex).Value <> "")) Then Exit Sub
            DataAddRow()
        End With
    End Sub
    ''' <summary>
    ''' Click and Enter both create the first row when the grid is empty, and only if BefDetail
    ''' returns True.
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
    ''' <summary>
    ''' Rows with an iLock greater than zero cannot be deleted by the user, and an alert explains
    ''' why.
    ''' </summary>
    Private Sub dgvDetail_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvDetail.UserDeletingRow
        With dgvDetail
            If .Item("iLock", e.Row.Index).Value > 0 Then
                e.Cancel = True
                JS_sShowAlert("Dòng này đã bị khóa. Do đã có Đơn hàng con, KHNL, KHSX hoặc LSX/LGC hoặc đã giao hàng.", "Thông báo")
            End If
        End With
    End Sub
#End Region
#Region "Parameters"
    ''' <summary>
    ''' Keeps the borrow date on or after the document date.
    ''' </summary>
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        If cldBorrowDate.Value < cldDocumentDate.Value Then cldBorrowDate.Value = cldDocumentDate.Value
    End Sub
    ''' <summary>
    ''' The customer name is always shown, but the invoice object, payment, delivery and borrow
    ''' defaults are copied only when Status is above 1.
    ''' </summary>
    Private Sub cmbCusObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.SelectedIndexChanged
        txtCusObjectName.Text = cmbCusObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbInvObjectID.Text = cmbCusObjectID.Text
        cmbPaymentID.Text = CStr(cmbCusObjectID.ColValue("PaymentID"))
        cmbDevNationID.Text = CStr(cmbCusObjectID.ColValue("NationID"))
        txtDevName.Text = txtCusObjectName.Text
        txtDevAddress.Text = cmbCusObjectID.ColValue("Address")
        chkIsBorrow.Checked = cmbCusObjectID.ColValue("IsBorrow")
        ' Any detail lines are cleared when a quotation or order ID is already shown in lblSQID or
        ' lblSOID.
        If Not lblSQID.Text.Equals("") Then _dtD.Rows.Clear()
        If Not lblSOID.Text.Equals("") Then _dtD.Rows.Clear()
        ' These two steps apply only for specific configured CZID values.
        If _AP.CZID.Equals("HNP") Then cmbSalesmanID.Text = SubFunc.CF_SalemanByObject(cmbCusObjectID.Text)
        If _AP.CZID.Equals("DRAVAREL") Then txtMemoVN.Text = txtCusObjectName.Text
    End Sub
    Private Sub cmbCusObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.DataChanged
        cmbInvObjectID.ReLoad()
    End Sub
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
    End Sub
    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalemanName.Text = cmbSalesmanID.ColValue(1)
    End Sub
    Private Sub nudiSOType_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiSOType.ValueChanged
        txtiSOTypeName.Text = JS_fSystemListGet("iSOType", nudiSOType.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iSOStatus", nudiStatus.Value.ToString)
    End Sub
    ''' <summary>
    ''' The exchange rate starts from the currency's ToDayRate, but the base currency is forced to 1
    ''' and its rate box is disabled.
    ''' </summary>
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Choosing a profile sets the currency, order type and parent-order flag from the profile's
    ''' columns, and setting cmbOrglID.Text can in turn fire the currency handler above.
    ''' </summary>
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbOrglID.Text = CStr(cmbProfileID.ColValue("OrglID"))
        nudiSOType.Text = CStr(cmbProfileID.ColValue("iType"))
        chkIsParentSO.Checked = cmbProfileID.ColValue("IsNoneVAT")
    End Sub
#End Region
#Region "Buttons"
    ''' <summary>
    ''' Opens the quotation picker filtered by the current customer and currency, and on OK copies
    ''' the header fields from the selected row before loading its lines.
    ''' </summary>
    Private Sub btnSQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQ.Click
        If BefDetail() = False Then Exit Sub
        Dim _frmSOSQ As New SI_frmSellingOrderSQ
        With _frmSOSQ
            .CusObjectID = cmbCusObjectID.Text
            .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Dim _row As DataRow = .RowSelected
                If Not _row Is Nothing Then
                    nudiSOType.Text = JS_fIsNull(_row("iSQType"), "")
                    cmbSalesmanID.Text = JS_fIsNull(_row("SalesmanID"), "")
                    cmbPaymentID.Text = JS_fIsNull(_row("PaymentID"), "")
                    cmbDevNationID.Text = JS_fIsNull(_row("DevNationID"), "")
                    txtDevName.Text = JS_fIsNull(_row("DevName"), "")
                    txtDevAddress.Text = JS_fIsNull(_row("DevAddress"), "")
                    txtDevPayment.Text = JS_fIsNull(_row("DevPayment"), "")
                    txtDevReceiver.Text = JS_fIsNull(_row("DevReceiver"), "")
                    txtDevShipper.Text = JS_fIsNull(_row("DevShipper"), "")
                    lblSQID.Text = _row("DocumentID")
                End If
                ' Lines are loaded by the picker's RowID even when RowSelected returned no row.
                LoadSQ(.RowID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The row count is taken before the merge, so only appended rows are recalculated: with 3
    ''' existing rows and 2 merged, the loop runs for i = 3 and 4.
    ''' </summary>
    Private Sub LoadSQ(ByVal _SessionID As String)
        Dim _iRows As Integer = dgvDetail.RowCount
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("SI_spSellingOrderDetail_SQ", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' With preserveChanges True, existing edits in _dtD are kept, and columns that _dtD lacks
        ' are ignored rather than added.
        _dtD.Merge(_dt, True, MissingSchemaAction.Ignore)
        Me.dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
        ' Each QtyCalc call sets _IsCalculating around it, so the cell writes it makes do not
        ' trigger a second calculation through CellValueChanged.
        For i As Integer = _iRows To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", i)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
    ''' <summary>
    ''' A scanned or typed quotation entry ID first fills the header through SQInfo, then its lines
    ''' are loaded.
    ''' </summary>
    Private Sub btnSQID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQID.Click
        Dim _frm As New ALL.JS_frmBarcodeRead
        With _frm
            .TransID = "SQ"
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                SQInfo(.EntryID)
                LoadSQID(.EntryID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Unlike LoadSQ, this recalculates every row from index 0, including lines that were already
    ''' in the grid, and shows a wait message in the action bar until it finishes.
    ''' </summary>
    Private Sub LoadSQID(ByVal _SQID As String)
        JS_ActionBar1.Msg("Vui lòng đợi . . .")
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("SI_spSellingOrderDetail_SQID", New String() {"@SQID"}, New Object() {_SQID}, True)
        _dtD.Merge(_dt, True, MissingSchemaAction.Ignore)
        Me.dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
        For i As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", i)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
        JS_ActionBar1.Msg("")
    End Sub
#End Region
End Class
