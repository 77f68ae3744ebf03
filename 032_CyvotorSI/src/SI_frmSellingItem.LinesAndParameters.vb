Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.ALL

Partial Public Class SI_frmSellingItem
    Inherits JS_Form

#Region "Grid Detail"
    ''' <summary>
    ''' True when the row's inventory and volume unit codes are equal under a case-sensitive string
    ''' compare. QtyCalc then copies VolQty straight into InvQty with Factor 1, and the ItemID
    ''' branch below makes the Factor cell read-only.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return String.Compare(CStr(.Item("InvUMID", _Row).Value), CStr(.Item("VolUMID", _Row).Value)) = 0
        End With
    End Function
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Any runtime error jumps to Exitsub, which only clears _IsCalculating. The error itself
        ' is swallowed, but a failed chain cannot leave the guard set and block every later edit.
        On Error GoTo Exitsub
        ' Edits are ignored at Status 1 or lower, as in the other handlers. They are also ignored
        ' while the grid has no current cell.
        If (e.ColumnIndex < 0) OrElse (Status <= 1) OrElse (dgvDetail.CurrentCell Is Nothing) Then Exit Sub
        Dim _ColName As String = dgvDetail.Columns(e.ColumnIndex).Name
        Select Case _ColName
            ' Choosing an item copies its master data from the combo column's selected entry into
            ' the line. When no entry is selected, nothing is copied and no price is looked up.
            Case "ItemID"
                Dim _Col As JS_GridColComboEx = dgvDetail.Columns(e.ColumnIndex)
                If _Col.SelectedIndex < 0 Then Exit Sub
                With dgvDetail
                    .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                    ' The item's store is used only when the profile has no StoreID1. Otherwise
                    ' the row keeps the store it already has.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = _Col.ColValue("StoreID")
                    .Item("VATID", e.RowIndex).Value = _Col.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = _Col.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Col.ColValue("IsFixedFactor")
                    ' Factor is reset from the item master. The cell is locked when the factor is
                    ' fixed or both units are the same. That leaves Factor editable only where
                    ' QtyCalc lets it float with VolQty.
                    .Item("Factor", e.RowIndex).Value = _Col.ColValue("Factor")
                    .Item("Factor", e.RowIndex).ReadOnly = (.Item("IsFixedFactor", e.RowIndex).Value OrElse (IsSameUM(e.RowIndex)))
                    ' dgvAcct shares the row index because LoadLines binds both grids to the same
                    ' table.
                    dgvAcct.Item("InvAcctID", e.RowIndex).Value = _Col.ColValue("InvAcctID")
                    ' The price lookup runs the whole amount chain itself. SellPrice sets and
                    ' restores the guard, so this branch does not set _IsCalculating.
                    SellPrice(e.RowIndex, False)
                End With
            ' Color and size are part of the price and discount lookup, so changing either one
            ' repeats it.
            Case "ColorID", "ItemSize"
                SellPrice(e.RowIndex, False)
            Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", _
            "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                ' Each calc method writes other cells of this grid, and each write raises this
                ' event again. With the flag set, those nested events return here, so only the
                ' chain started by the user's edit runs. For example, editing InvQty writes
                ' VolQty, and that second event exits at once.
                If _IsCalculating Then Exit Sub
                _IsCalculating = True
                ' Each column enters the chain at its own stage. Later stages are run by the
                ' earlier ones: QtyCalc, then the price lookup and AmtCalc, then DiscCalc, then
                ' VATCalc, then ComCalc last.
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
        End Select
        Exit Sub
Exitsub:
        _IsCalculating = False
    End Sub
    ''' <summary>
    ''' Only InvCost, VolCost and AmtCost start a cost calculation. The detail grid uses the same
    ''' _IsCalculating flag, so cost writes made inside a detail chain through QtyCalc and CostCalc
    ''' are not recalculated twice.
    ''' </summary>
    Private Sub dgvAcct_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAcct.CellValueChanged
        On Error GoTo Exitsub
        If (e.ColumnIndex < 0) OrElse (Status <= 1) OrElse (dgvAcct.CurrentCell Is Nothing) Then Exit Sub
        Dim _ColName As String = dgvAcct.Columns(e.ColumnIndex).Name
        If Not (_ColName.Equals("InvCost") OrElse _ColName.Equals("VolCost") OrElse _ColName.Equals("AmtCost")) Then Exit Sub
        If _IsCalculating Then Exit Sub
        _IsCalculating = True
        CostCalc(_ColName, e.RowIndex)
        _IsCalculating = False
        Exit Sub
Exitsub:
        _IsCalculating = False
    End Sub
    ''' <summary>
    ''' When a cell on the last row validates and that row has a non-empty ItemID, a new row is
    ''' appended so entry can go on. Validation on earlier rows does nothing.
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
    ''' Clicking or entering an empty grid creates the first row, but only after BefDetail returns
    ''' True.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub
#End Region

#Region "Price"
    Private Sub SellPrice(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        ' The caller's guard state is saved and restored after the chain. Inside a running QtyCalc
        ' chain the flag stays set. Called from the ItemID branch, it goes back to False.
        Dim _Calc As Boolean = _IsCalculating
        ' Lines from an order keep the order's prices unless the refresh is explicit.
        If _SI.IsPriceMatrixSI AndAlso (Not _SI.IsPriceMatrixSO OrElse _IsRecall) Then
            ' The price is looked up by currency, customer, branch, document date, item, color,
            ' size and inventory quantity.
            Dim _SP As New SellPrice
            With _SP
                .OrglID = cmbOrglID.Text : .ObjectID = cmbCusObjectID.Text
                .BranchID = cmbBranchID.Text : .SellDate = cldDocumentDate.Value
            End With
            With dgvDetail
                _SP.ItemID = .Item("ItemID", _iRow).Value : _SP.ColorID = .Item("ColorID", _iRow).Value
                _SP.ItemSize = .Item("ItemSize", _iRow).Value : _SP.InvQty = .Item("InvQty", _iRow).Value
                _SP.Load()
                _IsCalculating = True
                ' The matrix says whether it prices the volume unit or the inventory unit. AmtCalc
                ' from that column then rebuilds the amount and the other unit price. For example,
                ' VolUnit 2 with VolQty 36 gives amount 72, and with InvQty 3 gives InvUnit 24.
                If _SP.IsVolPrice Then
                    .Item("VolUnit", _iRow).Value = _SP.VolUnit
                    AmtCalc("VolUnit", _iRow)
                Else
                    .Item("InvUnit", _iRow).Value = _SP.InvUnit
                    AmtCalc("InvUnit", _iRow)
                End If
                _IsCalculating = _Calc
            End With
        End If
        ' The discount lookup is attempted even when the price lookup was skipped.
        SellDisc(_iRow, _IsRecall)
    End Sub
    Private Sub SellDisc(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        If Not _SI.IsDiscMatrixSI Then Exit Sub
        ' Same rule as the price: with order discounts enabled, a line keeps its discount unless
        ' the refresh is explicit.
        If _SI.IsDiscMatrixSO AndAlso Not _IsRecall Then Exit Sub
        Dim _Calc As Boolean = _IsCalculating
        Dim _SD As New SellDisc
        With _SD
            .ObjectID = cmbCusObjectID.Text
            .BranchID = cmbBranchID.Text : .SellDate = cldDocumentDate.Value
        End With
        With dgvDetail
            _SD.ItemID = .Item("ItemID", _iRow).Value : _SD.ColorID = .Item("ColorID", _iRow).Value
            _SD.ItemSize = .Item("ItemSize", _iRow).Value : _SD.InvQty = .Item("InvQty", _iRow).Value
            _SD.Load()
            _IsCalculating = True
            ' Writing DiscPercent and then running DiscCalc from that column rebuilds the discount
            ' amounts, VAT and commission at the new percent.
            .Item("DiscPercent", _iRow).Value = _SD.DiscPer
            DiscCalc("DiscPercent", _iRow)
            _IsCalculating = _Calc
        End With
    End Sub
    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        ' Every row is refreshed with _IsRecall True, so the matrix prices even lines taken from
        ' an order. AmtCalc from InvUnit then rebuilds the amounts from the inventory unit price.
        For _iRow As Integer = 0 To dgvDetail.RowCount - 1
            SellPrice(_iRow, True)
            AmtCalc("InvUnit", _iRow)
        Next
    End Sub
#End Region

#Region "Save"
    Private Function BefSave() As Boolean
        ' The guard is cleared first so that a flag left set cannot block edits after a failed
        ' save. AP_Err is cleared so only this run's errors are shown.
        _IsCalculating = False
        AP_Err.Clear()
        If Not BefDetail() Then Return False
        ' Blank invoice remarks default to the item name of the first line.
        If txtInvRemarks.Text.Equals("") AndAlso dgvDetail.RowCount > 0 Then txtInvRemarks.Text = dgvDetail("ItemName", 0).Value
        If nudInvValue.Value > 0 Then txtInvNo.Text = JS_fInvNo(nudInvValue.Value)
        ' Invoice fields are required only with VAT invoices, a document that is not none-VAT, and iData above zero.
        If _AP.IsInvVAT AndAlso Not chkIsNoneVAT.Checked AndAlso CByte(nudiData.Value) > 0 Then
            ' The checks are combined with Or, not OrElse, so every one of them runs and every
            ' empty invoice field can be flagged in one pass.
            Dim _b As Boolean = JS_fErrorPro(txtInvSeri, Status, "")
            _b = _b Or JS_fErrorPro(txtInvName, Status, "")
            _b = _b Or JS_fErrorPro(txtTaxCode, Status, "")
            _b = _b Or JS_fErrorPro(txtInvRemarks, Status, "")
            If txtInvNo.Text.Equals("") Then _b = _b Or JS_fErrorPro(nudInvValue, Status, "")
            ' Both statements after Then belong to the If. On failure, the invoice tab (index 1)
            ' is shown and the save stops.
            If _b Then SuperTabControl2.SelectedTabIndex = 1 : Return False
        End If
        ' Or again makes both account checks run. Failures switch to tab 3, which holds the
        ' accounts.
        If JS_fErrorPro(cmbDebtAcctID, Status, "") Or JS_fErrorPro(cmbVATAcctID, Status, "") Then SuperTabControl2.SelectedTabIndex = 3 : Return False
        If chkIsVATCost.Checked AndAlso JS_fErrorPro(cmbVATCostAcctID, Status, "") Then SuperTabControl2.SelectedTabIndex = 3 : Return False
        If dgvDetail.RowCount <= 0 Then JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...") : Return False
        ' The StoreID column of every line goes through the store check before saving.
        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID") Then Return False
        ' Concurrent-edit guard: the stamp read now must equal the one LoadDetail stored.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet(), lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns True when the save must be blocked. This happens only when IsDenySIOverSO is set and
    ''' the procedure returns rows for this document and session. An empty result always allows the
    ''' save.
    ''' </summary>
    Private Function IsOverSO(ByVal _SessionID As String) As Boolean
        If Not _SI.IsDenySIOverSO Then Return False
        Dim _dt As DataTable = JS_fReturnDataTable("SI_spSellingItem_OverPO", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, _SessionID}, True)
        If _dt.Rows.Count <= 0 Then Return False
        Dim _IsErrorList As Boolean = True
        ' A zero sum leaves the choice to the user; any other sum always blocks.
        If JS_fSumIf(_dt, "InvQtyDiff", "InvQtyDiff", 0, "<") = 0 Then
            ' A Yes answer keeps the error list and blocks the save. No lets the save go on.
            _IsErrorList = (JS_fMsgBox("Tổng số lượng giao hàng đã LỚN HƠN (>) số lượng đơn hàng." & vbCrLf & "Anh/Chị có muốn kiểm tra lại trước khi Lưu không?", _
                                       MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = Windows.Forms.DialogResult.Yes)
        End If
        ' Tab 0 is selected on both paths, before the function returns.
        SuperTabControl3.SelectedTabIndex = 0
        If Not _IsErrorList Then Return False
        JS_sErrorList(_dt, "Anh/Chị không được giao hàng quá số lượng đơn hàng." & vbCrLf & _
                      "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng  đơn hàng (Số đơn hàng+%Dung sai)")
        Return True
    End Function
#End Region

#Region "Load lines"
    Private Sub LoadLines(ByVal _dt As DataTable, ByVal _IsMerge As Boolean)
        ' Merging keeps the current lines and adds the new ones. MissingSchemaAction.Ignore drops
        ' incoming columns that _dtD lacks. Without merge, the incoming table replaces _dtD
        ' outright.
        If _IsMerge Then _dtD.Merge(_dt, True, MissingSchemaAction.Ignore) Else _dtD = _dt
        dgvDetail.DataSource = _dtD
        ' Both grids are bound to the same table. That is what keeps row indexes matching between
        ' dgvDetail and dgvAcct.
        dgvAcct.DataSource = _dtD
        For _i As Integer = 0 To dgvDetail.RowCount - 1
            With dgvAcct
                ' Only blank account cells are filled, from the profile's AcctID2, AcctID3 and
                ' AcctID4. Accounts the line already carries are kept.
                If JS_fIsNull(.Item("CostAcctID", _i).Value, "").Equals("") Then .Item("CostAcctID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID2"), "")
                If JS_fIsNull(.Item("SaleAcctID", _i).Value, "").Equals("") Then .Item("SaleAcctID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), "")
                If JS_fIsNull(.Item("DiscAcctID", _i).Value, "").Equals("") Then .Item("DiscAcctID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID4"), "")
            End With
            ' A store given on the line is kept; the profile store only fills blanks.
            If JS_fIsNull(dgvDetail("StoreID", _i).Value, "").Equals("") Then dgvDetail("StoreID", _i).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "")
            ' With the guard set, nested cell events exit. QtyCalc from InvQty looks up the factor
            ' again and rebuilds VolQty, price, amounts and costs for the loaded line.
            _IsCalculating = True
            QtyCalc("InvQty", _i)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
    Private Sub btnSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSO.Click
        ' Lines can be loaded only while nudiStatus is 0 or below, as with the other line buttons.
        If nudiStatus.Value > 0 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        Dim _frm As New SI_frmSellingItemSO
        With _frm
            .CusObjectID = cmbCusObjectID.Text
            .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim _row As DataRow = .RowSelected
            ' Header defaults come from the order row the dialog returns. lblSOID then marks the
            ' document as order-based, which makes a customer change clear the lines and disables
            ' btnCFI.
            If _row IsNot Nothing Then
                cmbSalesmanID.Text = JS_fIsNull(_row("SalesmanID"), "")
                cmbPaymentID.Text = JS_fIsNull(_row("PaymentID"), "")
                cmbDevNationID.Text = JS_fIsNull(_row("DevNationID"), "")
                txtDevName.Text = JS_fIsNull(_row("DevName"), "")
                txtDevAddress.Text = JS_fIsNull(_row("DevAddress"), "")
                txtDevReceiver.Text = JS_fIsNull(_row("DevReceiver"), "")
                txtDevShipper.Text = JS_fIsNull(_row("DevShipper"), "")
                lblSOID.Text = _row("DocumentID")
            End If
            ' The dialog's RowID is passed as the session key. Merging lets lines from several
            ' order picks pile up.
            LoadLines(JS_fReturnDataTable("SI_spSellingItemDetail_SO", New String() {"@SessionID"}, New Object() {.RowID}, True), True)
        End With
    End Sub
    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        If nudiStatus.Value > 0 Then Exit Sub
        ' A profile is required before an order number can be read through the barcode dialog.
        If JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub
        Dim _frm As New JS_frmBarcodeRead
        With _frm
            .TransID = "SO"
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim _dt As DataTable = JS_fReturnDataTable("SELECT * FROM SI_tblSellingOrder WHERE (DocumentID=@SOID)", New String() {"@SOID"}, New Object() {.EntryID}, False)
            ' When no order header matches, the header fields stay as they are. The detail
            ' procedure is still run and lblSOID is still set to the entered number.
            If _dt.Rows.Count > 0 Then
                With _dt.Rows(0)
                    cmbCusObjectID.Text = .Item("CusObjectID") : cmbInvObjectID.Text = .Item("InvObjectID")
                    cmbSalesmanID.Text = JS_fIsNull(.Item("SalesmanID"), "") : cmbOrglID.Text = .Item("OrglID")
                    cmbPaymentID.Text = JS_fIsNull(.Item("PaymentID"), "") : txtMemoVN.Text = .Item("MemoVN")
                End With
            End If
            ' These lines replace any existing ones, unlike btnSO, which merges.
            LoadLines(JS_fReturnDataTable("SI_spSellingItemDetail_SOID", New String() {"@SOID"}, New Object() {.EntryID}, True), False)
            lblSOID.Text = .EntryID
        End With
    End Sub
    Private Sub btnIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIS.Click
        If nudiStatus.Value > 0 Then Exit Sub
        ' A customer must be chosen, because the procedure is keyed by this document's TransID,
        ' the entered number and the customer.
        If JS_fErrorPro(cmbCusObjectID, Status, "") Then Exit Sub
        Dim _frm As New JS_frmBarcodeRead
        _frm.TransID = "IS"
        If _frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        LoadLines(JS_fReturnDataTable("SI_spSellingItemDetail_ISID", New String() {"@TransID", "@ISID", "@ObjectID"}, New Object() {TransID, _frm.EntryID, cmbCusObjectID.Text}, True), False)
        ' The IRSMRowID of the first loaded row is kept. It is blank when nothing was loaded.
        lblIRSMRowID.Text = If(_dtD.Rows.Count > 0, JS_fIsNull(_dtD.Rows(0).Item("IRSMRowID"), ""), "")
        LockCell()
    End Sub
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        If nudiStatus.Value > 0 Then Exit Sub
        ' Free item selection is blocked once the lines come from an order.
        If Not lblSOID.Text.Equals("") Then Exit Sub
        Dim _frm As New AL_frmItemSelected
        If _frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim _dt As DataTable = JS_fReturnDataTable("SI_spSellingItemDetail_CFI", New String() {"@SessionID"}, New Object() {_frm.RowID}, True)
        ' An empty or missing result leaves the current lines untouched.
        If _dt Is Nothing OrElse _dt.Rows.Count <= 0 Then Exit Sub
        LoadLines(_dt, True)
    End Sub
    Private Sub btnDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        If nudiStatus.Value > 0 Then Exit Sub
        JS_sDelZero(_dtD, "InvQty")
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Dim _Child As New JS_MenuRun
        With _Child
            ' Opens the IV module's IME menu in drill-down mode. The master row id is passed as
            ' both EntryID and RowID.
            .IsThrilldown = True
            .ModuleID = "IV" : .MenuID = "IME"
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        MenuAll.JS_TransOpen(_Child)
    End Sub
    Private Sub btnDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading doubles as a busy flag. It is set while the debt list is open and cleared
        ' only after Dispose, so a click during loading or a repeated click does nothing.
        If _FormLoading Then Exit Sub
        ' The invoice customer is required because the debt list is shown for that object.
        If JS_fErrorPro(cmbInvObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID : .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbInvObjectID.Text : .ObjectName = txtInvObjectName.Text
            .DebtAcctID = "%" : .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False : .IsView = True
            .ShowDialog(Me)
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub
    Private Sub btnCB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCB.Click
        ' Available only when the document currency is the base currency and the user holds the RV
        ' right. Otherwise an alert is shown and nothing opens.
        If Not cmbOrglID.Text.Equals(_AP.BaseID) Then JS_sShowAlert("Chức năng này chỉ sử dụng khi Phiếu bán hàng là tiền: " & _AP.BaseID, "Thông báo") : Exit Sub
        If Not New JS_MenuAllow("RV").Allow() Then JS_sShowAlert("Anh/Chị không có quyền thực hiện chức năng này.", "Thông báo") : Exit Sub
        Dim _frm As New SI_frmSellingOrderCB
        With _frm
            .MenuAllow = MenuAllow : .TransID = TransID : .RowID = lblMRowID.Text
            .Text = btnCB.Text
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnDR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDR.Click
        ' A debt that already has a receipt request gets no second one; the request is made on the DR screen.
        If Func.AP_fHadDPR(lblMRowID.Text) Then Exit Sub
        MenuAll.JS_MenuERP("DR")
    End Sub
#End Region

#Region "Parameters"
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        If Status <= 1 Then Exit Sub
        ' In editing states, the invoice and debt dates follow the document date.
        cldInvDate.Value = cldDocumentDate.Value
        cldDebtDate.Value = cldDocumentDate.Value
    End Sub
    Private Sub cmbCusObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.SelectedIndexChanged
        ' The customer name is shown in every state. Defaults for the invoice customer, payment,
        ' nation and delivery are copied only while editing.
        txtObjectName.Text = cmbCusObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbInvObjectID.Text = cmbCusObjectID.Text
        cmbPaymentID.Text = CStr(cmbCusObjectID.ColValue("PaymentID"))
        cmbDevNationID.Text = CStr(cmbCusObjectID.ColValue("NationID"))
        txtDevName.Text = txtObjectName.Text
        txtDevAddress.Text = cmbCusObjectID.ColValue("Address")
        ' Lines read from an order belong to its customer.
        If Not lblSOID.Text.Equals("") Then _dtD.Rows.Clear()
    End Sub
    Private Sub cmbCusObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.DataChanged
        ' A change in the customer data reloads the invoice-customer list.
        cmbInvObjectID.ReLoad()
    End Sub
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' Invoice name, address, tax code, buyer and the debt account are all taken from the
        ' invoice customer.
        txtInvName.Text = cmbInvObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbInvObjectID.ColValue("Address")
        txtTaxCode.Text = cmbInvObjectID.ColValue("TaxCode")
        txtInvBuyer.Text = cmbInvObjectID.ColValue("Buyer")
        cmbDebtAcctID.Text = cmbInvObjectID.ColValue("DebtRecAcctID")
    End Sub
    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalemanName.Text = cmbSalesmanID.ColValue(1)
    End Sub
    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub
    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        txtTransporterName.Text = cmbTransporterID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' The transporter fills the driver and truck fields only while editing.
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' Setting nudOrglRate.Value raises its ValueChanged when the value differs, and that
        ' handler recalculates every line at the new rate.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        ' The base currency has rate 1, locked.
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' The profile pushes iData, currency, VAT account, job, cost and the analysis codes into
        ' the header. iData later decides whether BefSave checks the invoice fields and feeds
        ' AutoID numbering.
        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
        chkIsNoneVAT.Checked = cmbProfileID.ColValue("IsNoneVAT")
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        ' Each of these three numeric codes shows its name from the system list, keyed by "iApp",
        ' "iData" or "iSIStatus".
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        ' A nudiStatus above 0 also blocks every line-loading button and btnDelZero.
        txtiStatusName.Text = JS_fSystemListGet("iSIStatus", nudiStatus.Value.ToString)
    End Sub
#End Region
End Class
