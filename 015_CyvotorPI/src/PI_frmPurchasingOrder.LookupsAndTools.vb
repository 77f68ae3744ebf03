' Lets the user fill the purchase-order form's header and detail grid from other sources: sales
' orders, purchase-bid and sample pickers, item selection, an existing purchase order, an Excel
' import, and a purchase request's header. Each loader fills or replaces the shared detail table
' _dtD, rebinds dgvDetail to it, recalculates each row and then calls LockCell. The labels
' lblSOID, lblPOID and lblPRID record where the rows came from, and btnCFI_Click checks them
' before it allows a manual item pick. _IsCalculating is set around most recalculation calls, and
' BuyPrice saves and restores it rather than forcing it to False.
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

Partial Public Class PI_frmPurchasingOrder
    Inherits Cyvotor.Libs.JS_Form


#Region "DECLARE SERVER VARIANTS"
#End Region


#Region "DECLARE CLASS AND SUB NEEDING"

    '-----ITEM----' 
    Private Sub PRInfo(ByVal _PRID As String)
        ' Copies buyman, executor and Vietnamese memo from the first purchase-request row whose
        ' DocumentID matches; when no row matches, the controls keep their current text.
        Dim _Sql As String
        Dim _Result As DataTable
        Dim _r As DataRow

        _Sql = "SELECT * FROM PI_tblPurchasingRequest WHERE (DocumentID=@PRID)"
        _Result = New DataTable
        _Result = JS_fReturnDataTable(_Sql, New String() {"@PRID"}, New Object() {_PRID}, False)

        If _Result.Rows.Count > 0 Then
            _r = _Result.Rows(0)

            ' BuymanID, ExecutorID and MemoVN fall back to an empty string when null.
            cmbBuymanID.Text = JS_fIsNull(_r.Item("BuymanID"), "")
            cmbExecutorID.Text = JS_fIsNull(_r.Item("ExecutorID"), "")
            txtMemoVN.Text = JS_fIsNull(_r.Item("MemoVN"), "")
            _r = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the sales-order picker. On OK the returned RowID is loaded as a session id and also
    ''' written to lblSOID, which then blocks btnCFI_Click.
    ''' </summary>
    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        Dim fFrm As New PI_frmPurchasingOrderSO
        With fFrm
            .TransID = "SO"
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadSO(.RowID)
                lblSOID.Text = .RowID
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds sales-order rows to the existing grid rather than replacing it. Merge with
    ''' preserveChanges True keeps current values on rows whose key already exists, and
    ''' MissingSchemaAction.Ignore drops incoming columns that _dtD lacks.
    ''' </summary>
    Private Sub LoadSO(ByVal _SessionID As String)
        Dim _Result As New DataTable

        _Result = JS_fReturnDataTable("PI_spPurchasingOrderDetail_SO", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        _dtD.Merge(_Result, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        Dim _i As Integer
        Dim iRow1 As Integer = 0
        ' On an empty grid iRow2 is -1, so the loop body never runs.
        Dim iRow2 As Integer = dgvDetail.RowCount - 1
        For _i = iRow1 To iRow2
            ' Unlike the other loaders, this loop does not set _IsCalculating around QtyCalc.
            QtyCalc("InvQty", _i)
        Next

        ' JS_sDelNone on ItemID runs only after every row has been recalculated.
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
        ' Brings the item tab to the front after the load.
        sptItem.SelectedTabIndex = 0
    End Sub

    Private Sub btnPBID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPBID.Click
        Dim fFrm As New PI_frmPurchasingOrderPB
        With fFrm
            .TransID = "PB"
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadPBID(.RowID)
                ' The purchase-bid RowID is stored in lblSOID as well, so a purchase-bid load also
                ' blocks btnCFI_Click.
                lblSOID.Text = .RowID
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works like LoadSO but reads from the purchase-bid procedure, wraps each QtyCalc in
    ''' _IsCalculating, and leaves the selected tab as it is.
    ''' </summary>
    Private Sub LoadPBID(ByVal _SessionID As String)
        Dim _Result As New DataTable

        _Result = JS_fReturnDataTable("PI_spPurchasingOrderDetail_PB", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        _dtD.Merge(_Result, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        Dim _i As Integer
        Dim iRow1 As Integer = 0
        Dim iRow2 As Integer = dgvDetail.RowCount - 1
        For _i = iRow1 To iRow2
            _IsCalculating = True : QtyCalc("InvQty", _i) : _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub

    Private Sub btnSMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMP.Click
        Dim fFrm As New PI_frmPurchasingOrderSMP
        With fFrm
            ' The sample picker gets TransID "SO" and is filtered by the current branch and vendor
            ' object.
            .TransID = "SO"
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbVenObjectID.Text
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadSMP(.RowID)
                lblSOID.Text = .RowID
            End If
        End With
    End Sub

    Private Sub LoadSMP(ByVal _SessionID As String)
        Dim _Result As New DataTable

        ' Reads the same sales-order detail procedure as LoadSO. Unlike LoadSO, this routine does
        ' not call JS_sDelNone afterwards.
        _Result = JS_fReturnDataTable("PI_spPurchasingOrderDetail_SO", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        _dtD.Merge(_Result, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        Dim _i As Integer
        Dim iRow1 As Integer = 0
        Dim iRow2 As Integer = dgvDetail.RowCount - 1
        For _i = iRow1 To iRow2
            QtyCalc("InvQty", _i)
        Next

        LockCell()
        sptItem.SelectedTabIndex = 0
    End Sub

    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' Stops when JS_fErrorPro reports a problem with the invoice object combo.
        If JS_fErrorPro(cmbInvObjectID, 2, "") Then Exit Sub
        If _FormLoading Then Exit Sub
        ' _FormLoading is raised while the debt dialog is open and lowered after Dispose, so a
        ' second click during that time returns at the check above.
        _FormLoading = True
        Dim fFrm As AL_frmDebtBalList
        fFrm = New AL_frmDebtBalList
        With fFrm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbInvObjectID.Text
            .ObjectName = txtInvObjectName.Text
            .DebtAcctID = "%"
            .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False
            .IsView = True
            .ShowDialog(Me)
        End With
        fFrm.Dispose()
        _FormLoading = False
    End Sub

    Private Sub btnCB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCB.Click
        ' The cash-document tool works only when the order currency equals _AP.BaseID, and the
        ' user must also hold the "RV" menu permission.
        If Not cmbOrglID.Text.Equals(_AP.BaseID) Then
            JS_sShowAlert("Chức năng này chỉ sử dụng khi Đơn đặt hàng là tiền: " & _AP.BaseID, "Thông báo")
            Exit Sub
        End If
        Dim fCall As New JS_MenuAllow("RV")
        If Not fCall.Allow Then
            JS_sShowAlert("Anh/Chị không có quyền thực hiện chức năng này.", "Thông báo")
            Exit Sub
        End If
        Dim fFrm As New PI_frmPurchasingOrderCB
        With fFrm
            .MenuAllow = MenuAllow
            .RowID = lblMRowID.Text
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub btnDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        JS_sDelZero(_dtD, "InvQty")
    End Sub

    Private Sub btnText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.Click
        ' Document text can be opened only when Status is 1.
        If Status <> 1 Then Exit Sub

        Dim fFrm As New AL_frmDocumentText
        With fFrm
            .MenuAllow = MenuAllow
            .TransID = TransID
            .RowID = lblMRowID.Text
            .ShowDialog(Me)
        End With
    End Sub

#End Region


#Region "PRODUCT INFORMATION"


    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        Dim _i As Integer
        Dim iRow1 As Integer = 0
        Dim iRow2 As Integer = dgvDetail.RowCount - 1
        ' Recalls the buy price for every row, forcing the lookup even for request-linked orders,
        ' then recalculates from InvCost.
        For _i = iRow1 To iRow2
            BuyPrice(_i, True)
            AmtCalc("InvCost", _i)
        Next
    End Sub

    ''' <summary>
    ''' Applies a price from the BuyPrice lookup to a single grid row. Nothing happens unless
    ''' _PI.IsBuyPrice is set. When lblPRID is filled, meaning the order came from a purchase
    ''' request, the lookup runs only if _IsRecall is True. For example, BuyPrice(0, False) on a
    ''' request-linked order leaves row 0 untouched, while btnPrice_Click's BuyPrice(0, True)
    ''' reprices it.
    ''' </summary>
    Private Sub BuyPrice(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        'nếu sử dụng bảng giá mua
        If Not _PI.IsBuyPrice Then Exit Sub

        If Not lblPRID.Text.Equals("") Then
            If Not _IsRecall Then Exit Sub
        End If


        ' The lookup is keyed by currency, vendor, branch and document date, then by the row's
        ' item, color, size and quantity. Load must run after all of these are set.
        Dim fFrm As New BuyPrice
        With fFrm
            .OrglID = cmbOrglID.Text
            .ObjectID = cmbVenObjectID.Text
            .BranchID = cmbBranchID.Text
            .BuyDate = cldDocumentDate.Value
        End With

        With dgvDetail
            fFrm.ItemID = .Item("ItemID", _iRow).Value
            fFrm.ColorID = .Item("ColorID", _iRow).Value
            fFrm.ItemSize = .Item("ItemSize", _iRow).Value
            fFrm.InvQty = .Item("InvQty", _iRow).Value
            fFrm.Load()

            ' The caller's _IsCalculating value is saved and restored instead of being reset to
            ' False, so a caller that is already calculating stays in that state.
            Dim _Calc As Boolean = _IsCalculating
            _IsCalculating = True
            ' A volume price goes into VolCost and a unit price into InvCost. AmtCalc is then
            ' driven from whichever column was written.
            If fFrm.IsVolPrice Then
                .Item("VolCost", _iRow).Value = fFrm.VolCost
                AmtCalc("VolCost", _iRow)
            Else
                .Item("InvCost", _iRow).Value = fFrm.InvCost
                AmtCalc("InvCost", _iRow)
            End If
            _IsCalculating = _Calc
        End With
    End Sub

    Private Sub JS_GridBar1_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBar1.AftRemoveClick, JS_GridBar1.AftAddClick
        LockCell()
    End Sub

    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        ' Manual item selection is refused once the order is tied to a purchase order, a
        ' sales/bid/sample session or a purchase request.
        If Not lblPOID.Text.Equals("") Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        If Not lblPRID.Text.Equals("") Then Exit Sub

        Dim fFrm As New AL_frmItemSelected
        With fFrm
            If .ShowDialog(Me) = DialogResult.OK Then
                CFILoad(.RowID)
            End If
        End With
    End Sub

    Private Sub CFILoad(ByVal _SessionID As String)
        Dim _Result As New DataTable

        _Result = JS_fReturnDataTable("PI_spPurchasingOrderDetail_CFI", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' An empty or missing result returns before the grid is touched.
        If _Result Is Nothing OrElse _Result.Rows.Count = 0 Then Exit Sub

        ' preserveChanges False lets incoming values overwrite existing rows whose key matches,
        ' unlike the True used by the session loaders.
        _dtD.Merge(_Result, False, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

        Dim _i As Integer
        Dim iRow1 As Integer = 0
        Dim iRow2 As Integer = dgvDetail.RowCount - 1
        For _i = iRow1 To iRow2
            _IsCalculating = True : QtyCalc("InvQty", _i) : _IsCalculating = False
        Next

        LockCell()
    End Sub

#End Region


#Region "IMPORT DATA FROM OTHER DOCUMENT"

    Private Sub btnPOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOID.Click
        Dim fFrm As New JS_frmBarcodeRead
        With fFrm
            .TransID = "PO"
            If .ShowDialog(Me) = DialogResult.OK Then
                ' POInfo fills the header before LoadPOID replaces the detail rows. LoadPOID still
                ' runs even when POInfo found no header row.
                POInfo(.EntryID)
                LoadPOID(.EntryID)
            End If
        End With
    End Sub

    Private Sub LoadPOID(ByVal _POID As String)
        ' Assigns a new table to _dtD instead of merging, so any rows already in the grid are
        ' discarded.
        _dtD = JS_fReturnDataTable("PI_spPurchasingOrderDetail_POID", New String() {"@POID"}, New Object() {_POID}, True)

        dgvDetail.DataSource = _dtD

        Dim _i As Integer
        Dim iRow1 As Integer = 0
        Dim iRow2 As Integer = dgvDetail.RowCount - 1
        For _i = iRow1 To iRow2
            _IsCalculating = True : QtyCalc("InvQty", _i) : _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub

    Private Sub POInfo(ByVal _POID As String)
        Dim _Sql As String
        Dim _Result As DataTable
        Dim _r As DataRow

        _Sql = "SELECT * FROM PI_tblPurchasingOrder WHERE (DocumentID=@POID)"
        _Result = New DataTable
        _Result = JS_fReturnDataTable(_Sql, New String() {"@POID"}, New Object() {_POID}, False)

        If _Result.Rows.Count > 0 Then
            _r = _Result.Rows(0)

            ' These five fields are assigned without a JS_fIsNull fallback, unlike the fields
            ' below.
            cmbOrglID.Text = _r.Item("OrglID")
            nudOrglRate.Value = _r.Item("OrglRate")
            cmbProfileID.Text = _r.Item("ProfileID")
            cmbVenObjectID.Text = _r.Item("VenObjectID")
            cmbInvObjectID.Text = _r.Item("InvObjectID")
            cmbBuymanID.Text = JS_fIsNull(_r.Item("BuymanID"), "")
            cmbPaymentID.Text = JS_fIsNull(_r.Item("PaymentID"), "")

            cmbDevNationID.Text = JS_fIsNull(_r.Item("DevNationID"), "")
            txtDevName.Text = JS_fIsNull(_r.Item("DevName"), "")
            txtDevAddress.Text = JS_fIsNull(_r.Item("DevAddress"), "")
            txtDevPayment.Text = JS_fIsNull(_r.Item("DevPayment"), "")
            txtDevReceiver.Text = JS_fIsNull(_r.Item("DevReceiver"), "")
            txtDevShipper.Text = JS_fIsNull(_r.Item("DevShipper"), "")

            txtMemoVN.Text = JS_fIsNull(_r.Item("MemoVN"), "")
            txtMemoEG.Text = JS_fIsNull(_r.Item("MemoEG"), "")
            ' lblPOID is set only when a header row was found, and a filled lblPOID blocks
            ' btnCFI_Click.
            lblPOID.Text = _POID
            _r = Nothing
        End If
    End Sub

    Private Sub btnAllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllo.Click
        sptItem.SelectedTabIndex = 0
        ' AcceptChanges commits pending edits and drops deleted rows before the table is handed to
        ' the summary dialog. After this, every remaining row's state is Unchanged.
        _dtD.AcceptChanges()
        Dim fFrm As New AP_frmItemSum
        Dim _i As Integer
        With fFrm
            .MenuAllow = MenuAllow
            ' The dialog receives the grid's column names as strings, not values.
            .ItemID = "ItemID"
            .ItemName = "ItemName"
            .ColorID = "ColorID"
            .ItemSize = "ItemSize"
            .iStatus = Status
            .Data = _dtD
            If .ShowDialog(Me) = DialogResult.OK Then
                Dim iRow1 As Integer = 0
                Dim iRow2 As Integer = dgvDetail.RowCount - 1
                For _i = iRow1 To iRow2
                    ' After the dialog returns OK, each row is recalculated with QtyCalc on
                    ' "InvCost".
                    _IsCalculating = True : QtyCalc("InvCost", _i) : _IsCalculating = False
                Next
            End If
        End With
    End Sub


    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using fFrm As New JS_frmImport(MenuID)
        If fFrm.ShowDialog(Me) = DialogResult.OK Then
            Dim _i As Integer
            ' The import result is read back by JS_OutputName and replaces _dtD outright.
            _dtD = JS_fReturnDataTable("PI_spPurchasingOrderDetail_Imp", New String() {"@OutputName"}, New Object() {JS_OutputName}, True)
            dgvDetail.DataSource = _dtD

            Dim iRow1 As Integer = 0
            Dim iRow2 As Integer = dgvDetail.RowCount - 1
            For _i = iRow1 To iRow2
                ' Imported rows get VAT recalculated and are locked one at a time, rather than
                ' through the whole-grid LockCell used elsewhere.
                _IsCalculating = True : VATCalc("VATID", _i) : LockCell(_i) : _IsCalculating = False
            Next
        End If
        End Using
    End Sub

#End Region

End Class
