' Fills the header and detail grid of a purchasing document from several sources: a selected
' profile, a purchase-order picker, a scanned receipt or order number, a selection dialog and an
' Excel import. Each detail loader puts its rows in _dtD and binds that table to dgvDetail. It
' then walks the grid rows, setting _IsCalculating to True around QtyCalc or VATCalc and locking
' cells. Most loaders also drop rows with no ItemID. Loaders that change the details stop when
' nudiStatus is above zero, and IsOverPO lists received quantities that go past the ordered ones.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports Cyvotor.Dock
Partial Public Class PI_frmPurchasingItem
    Inherits JS_Form

#Region "loading"
#End Region

#Region "method"

#Region "Master"

#Region "Order+Control"
    '--------------------
   
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' The profile name is refreshed on every selection change. The other defaults below are
        ' copied only when Status is above 1; at 0 or 1 only the name changes.
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' Values from here on are looked up by column name, while the name above is read by column
        ' position 1.
        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")
        cmbTAXImpAcctID.Text = cmbProfileID.ColValue("AcctID1")
        cmbVATImpAcctID.Text = cmbProfileID.ColValue("AcctID2")
        cmbExciseAcctID.Text = cmbProfileID.ColValue("AcctID3")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
        ' The IsNoneVAT value is assigned straight to Checked, so that column must convert to
        ' Boolean.
        chkIsNoneVAT.Checked = cmbProfileID.ColValue("IsNoneVAT")
    End Sub
    '--------------------
    'Invoice Date: Thay Ngay Doc|Debt Date: Thay Ngay Doc
    Private Sub cldDocumentDate_DateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged

        If Status <= 1 Then Exit Sub
        ' Whenever Status is above 1, both dates follow the document date and replace any date
        ' entered earlier.
        cldInvDate.Value = cldDocumentDate.Value
        cldDebtDate.Value = cldDocumentDate.Value
    End Sub
#End Region
#Region "Contact"
#End Region
#Region "Doc"

#Region "Add: Specific"

#Region "Add: 0.Toolbar"

#Region "PO: Them PO"
    Private Sub btnPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPO.Click
        ' Blocked once nudiStatus is above zero, and BefDetail must also return True before the
        ' picker opens.
        If nudiStatus.Value > 0 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        Dim f As PI_frmPurchasingItemPO = New PI_frmPurchasingItemPO
        With f
            ' The current vendor and OrglID are passed to the picker before it is shown.
            .VenObjectID = cmbVenObjectID.Text
            .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim row As DataRow = .RowSelected
                If Not row Is Nothing Then
                    ' Null cells in the selected row become empty text through JS_fIsNull.
                    cmbBuymanID.Text = Funs.JS_fIsNull(row("BuymanID"), "")
                    cmbPaymentID.Text = Funs.JS_fIsNull(row("PaymentID"), "")
                    cmbDevNationID.Text = Funs.JS_fIsNull(row("DevNationID"), "")
                    txtDevName.Text = Funs.JS_fIsNull(row("DevName"), "")
                    txtDevAddress.Text = Funs.JS_fIsNull(row("DevAddress"), "")
                    txtDevReceiver.Text = Funs.JS_fIsNull(row("DevReceiver"), "")
                    txtDevShipper.Text = Funs.JS_fIsNull(row("DevShipper"), "")
                End If
                ' LoadPO runs with .RowID even when RowSelected is Nothing; in that case the
                ' header fields are left unchanged.
                LoadPO(.RowID)
                lblPOID.Text = .RowID
            End If
        End With
    End Sub
#End Region

#Region "If:Nhan Hang Theo DN"
    ''' <summary>
    ''' Adds the lines returned for the session to whatever rows _dtD already holds, instead of
    ''' replacing them.
    ''' </summary>
    Private Sub LoadPO(ByVal _SessionID As String)
        Dim dt As DataTable = New DataTable
        Dim sp As String = "PI_spPurchasingItemDetail_PO"
        Dim ParentIDList() As String = {"@SessionID"}
        Dim ParentValueList() As Object = {_SessionID}
        dt = Data.JS_fReturnDataTable(sp, ParentIDList, ParentValueList, True)

        ' Because preserveChanges is True, a row already in _dtD with the same primary key keeps
        ' its current values. Columns found only in dt are dropped by MissingSchemaAction.Ignore.
        _dtD.Merge(dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD
        ' _IsCalculating is True only during each QtyCalc call, so it is False again once the loop
        ' ends.
        For i2 As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", i2)
            _IsCalculating = False
        Next
        ' Rows without an ItemID are removed after the calculations, and then LockCell runs once
        ' for the whole grid.
        Subs.JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
#End Region

#End Region

#Region "Add: 1.CommandBar"
    'AcctDebt; DebtAcctID; Debt->ConfirmYN:Chot
#Region "If: Nhan Hang"

    Private Sub btnIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIR.Click
        If nudiStatus.Value > 0 Then Exit Sub
        ' A vendor is required; if JS_fErrorPro reports an error for cmbVenObjectID, nothing is
        ' read.
        If Funs.JS_fErrorPro(cmbVenObjectID, 2, "") = True Then Exit Sub
        Dim f As JS_frmBarcodeRead = New JS_frmBarcodeRead
        f.TransID = "IR"
        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim ParentIDList() As String = {"@TransID", "@IRID", "@ObjectID"}
            Dim ParentValueList() As Object = {Me.TransID, f.EntryID, cmbVenObjectID.Text}
            ' Replaces _dtD with the receipt lines for the form's TransID, the scanned EntryID and
            ' the vendor, unlike the merge in LoadPO.
            _dtD = Data.JS_fReturnDataTable("PI_spPurchasingItemDetail_IRID", ParentIDList, ParentValueList, True)
            dgvDetail.DataSource = _dtD
            If _dtD.Rows.Count > 0 Then
                ' The label takes IRSMRowID from the first row only, and is cleared when no rows
                ' come back.
                lblIRSMRowID.Text = _dtD.Rows(0).Item("IRSMRowID")
            Else
                lblIRSMRowID.Text = ""
            End If
            For i2 As Integer = 0 To dgvDetail.RowCount - 1
                _IsCalculating = True
                QtyCalc("InvQty", i2)
                ' Each row is locked inside the loop, while _IsCalculating is still True.
                LockCell(i2)
                _IsCalculating = False
            Next
        End If
    End Sub
#End Region

#Region "If:Nhap Hang Theo PO"
    Private Sub btnPOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOID.Click
        If nudiStatus.Value > 0 Then Exit Sub

        Dim f As JS_frmBarcodeRead = New JS_frmBarcodeRead
        With f
            .TransID = "PO"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The header is filled before the detail rows are loaded, and the label is set
                ' last.
                POInfo(f.EntryID)
                LoadPOID(f.EntryID)
                lblPOID.Text = f.EntryID
            End If
        End With
    End Sub
    Private Sub LoadPOID(ByVal _POID As String)
        Dim sp As String = "PI_spPurchasingItemDetail_POID"
        Dim ParentIDList() As String = {"@POID"}
        Dim ParentValueList() As Object = {_POID}
        ' Replaces _dtD with the order's lines, the same way btnIR_Click does.
        _dtD = Data.JS_fReturnDataTable(sp, ParentIDList, ParentValueList, True)
        dgvDetail.DataSource = _dtD
        For i2 As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", i2)
            LockCell(i2)
            _IsCalculating = False
        Next
        ' Rows without an ItemID are dropped after the per-row calculations.
        Subs.JS_sDelNone(_dtD, "ItemID")
    End Sub
#End Region

    Private Sub POInfo(ByVal _POID As String)
        ' The one parameter is matched against both DocumentID and Barcode, so either a typed
        ' number or a scanned code finds the order.
        Dim SQLQuery As String = "SELECT * FROM PI_tblPurchasingOrder WHERE ((DocumentID=@POID) OR (Barcode=@POID))"
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable(SQLQuery, New String() {"@POID"}, New Object() {_POID}, False)
        ' Only the first matching row is used; if nothing matches, the header stays as it was.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                ' These three columns are assigned directly, while the others pass through
                ' JS_fIsNull so that nulls become empty text.
                cmbVenObjectID.Text = .Item("VenObjectID")
                cmbInvObjectID.Text = .Item("InvObjectID")
                cmbBuymanID.Text = Funs.JS_fIsNull(.Item("BuymanID"), "")
                cmbOrglID.Text = .Item("OrglID")
                cmbPaymentID.Text = Funs.JS_fIsNull(.Item("PaymentID"), "")
                txtDevName.Text = Funs.JS_fIsNull(.Item("DevName"), "")
                txtDevAddress.Text = Funs.JS_fIsNull(.Item("DevAddress"), "")
                txtDevReceiver.Text = Funs.JS_fIsNull(.Item("DevReceiver"), "")
                txtDevShipper.Text = Funs.JS_fIsNull(.Item("DevShipper"), "")
                txtMemoVN.Text = Funs.JS_fIsNull(.Item("MemoVN"), "")
            End With
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the save check should stop because received lines go past the ordered
    ''' quantity.
    ''' </summary>
    Private Function IsOverPO() As Boolean
        ' Not True is False, so the check is skipped when IsDenyPIOverPO is off.
        If _PI.IsDenyPIOverPO = False Then Return Not True
        Dim dMQty As Decimal = 0
        Dim sResult As String
        Dim IsErr As Boolean = False
        Dim dt As New DataTable
        ' The procedure receives the master row id from lblMRowID and the form's RowID as the
        ' session.
        dt = Data.JS_fReturnDataTable("PI_spPurchasingItem_OverPO", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        If dt.Rows.Count > 0 Then
            ' dMQty comes from JS_fSumIf over InvQtyDiff with criterion 0 and "<".
            dMQty = Data.JS_fSumIf(dt, "InvQtyDiff", "InvQtyDiff", 0, "<")
            Dim IsShowList As Boolean = True
            ' Example: when dMQty is 0 the user is asked first; answering No leaves IsShowList
            ' False, and the function returns False even though rows came back. When dMQty is not
            ' 0, the list is always shown and the function returns True.
            If dMQty = 0 Then
                sResult = "Tổng số lượng nhận hàng đã LỚN HƠN (>) số lượng đơn đặt hàng." & vbCrLf & _
                    "Anh/Chị có muốn kiểm tra lại trước khi Lưu không?"
                IsShowList = (Funs.JS_fMsgBox(sResult, MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.OK) = Windows.Forms.DialogResult.Yes)
            End If
            If IsShowList = True Then
                IsErr = True
                sResult = "Anh/Chị không được nhận hàng quá số lượng đã đặt hàng." & vbCrLf & _
                "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng  đặt hàng (Số đặt hàng+%Dung sai)"
                Subs.JS_sErrorList(dt, sResult)
            End If
            ' The first tab is selected whenever rows came back, even if the user declined the
            ' list.
            sptItem.SelectedTabIndex = 0

        End If
        Return IsErr
    End Function
#End Region

#End Region

#Region "Edit: Right"

#Region "RightD"
#Region "1. Công nợ"
    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        If Funs.JS_fErrorPro(cmbInvObjectID, 2, "") = True Then Exit Sub
        ' _FormLoading blocks reentry while the dialog is open and is reset only after the dialog
        ' is disposed.
        If _FormLoading = True Then Exit Sub
        _FormLoading = True
        Dim f As AL_frmDebtBalList = New AL_frmDebtBalList()
        With f
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbInvObjectID.Text
            .ObjectName = txtInvObjectName.Text
            ' Opens the debt list in view mode for the invoice object across all debt accounts
            ' ("%"), with iData 1 and more than one row allowed.
            .DebtAcctID = "%"
            .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False
            .IsView = True

            .ShowDialog(Me)
        End With
        f.Dispose()
        _FormLoading = False
    End Sub
#End Region

#Region "2. Bán hàng"
    Private Sub btnCB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCB.Click
        ' The comparison uses Equals, so OrglID must match _AP.BaseID exactly, including case.
        If cmbOrglID.Text.Equals(_AP.BaseID) = False Then
            Subs.JS_sShowAlert("Chức năng này chỉ sử dụng khi Phiếu mua hàng là tiền: " & _AP.BaseID, "Thông báo") : Exit Sub
        End If
        ' Permission is checked against menu "PV"; when Allow is False an alert is shown and
        ' nothing opens.
        Dim err As JS_MenuAllow = New JS_MenuAllow("PV")
        If err.Allow = False Then : Subs.JS_sShowAlert("Anh/Chị không có quyền thực hiện chức năng này.", "Thông báo") : Exit Sub
        End If
        Dim f As PI_frmPurchasingItemCB = New PI_frmPurchasingItemCB
        With f
            .MenuAllow = MenuAllow
            .RowID = lblMRowID.Text
            .iData = nudiData.Value
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDP.Click
        ' Exits without a message when AP_fHadDPR returns True for the form's RowID; the dialog
        ' itself gets lblMRowID.
        If Func.AP_fHadDPR(RowID) = True Then Exit Sub
        Dim err As JS_MenuAllow = New JS_MenuAllow("DP")
        If err.Allow = False Then : Subs.JS_sShowAlert("Anh/Chị không có quyền thực hiện chức năng này.", "Thông báo") : Exit Sub
        End If
        Dim f As PI_frmPurchasingItemDP = New PI_frmPurchasingItemDP
        With f
            .MenuAllow = MenuAllow
            .TransID = "DP"
            .RowID = lblMRowID.Text
            .iData = nudiData.Value
            .ShowDialog(Me)
        End With
    End Sub
#End Region

#Region "7. Function:Delete: xóa đi dòng nào số lượng = 0"
    Private Sub btnDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        If nudiStatus.Value > 0 Then Exit Sub
        ' Only while nudiStatus is zero or less, rows whose InvQty is zero are removed through
        ' JS_sDelZero.
        Subs.JS_sDelZero(_dtD, "InvQty")
    End Sub
#End Region

#Region "Function: Gia mua moi nhat"
    ''' <summary>
    ''' Re-prices every row with recall forced on, then runs AmtCalc on InvCost again after BuyPrice
    ''' has already recalculated the changed price column.
    ''' </summary>
    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                BuyPrice(i, True)
                AmtCalc("InvCost", i)
            Next
        End With
    End Sub
    Private Sub BuyPrice(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        ' Does nothing unless _PI.IsBuyPrice is on.
        If _PI.IsBuyPrice = False Then Exit Sub
        ' Rows that came from a PO keep their price unless _IsRecall is True; btnPrice passes
        ' True, so those rows are overwritten too.
        If Funs.JS_fIsNull(dgvDetail("POID", _iRow).Value, "").Equals("") = False Then
            If _IsRecall = False Then Exit Sub
        End If
        Dim f As BuyPrice = New BuyPrice
        With f
            .OrglID = cmbOrglID.Text
            .ObjectID = cmbVenObjectID.Text
            .BranchID = cmbBranchID.Text
            .BuyDate = cldDocumentDate.Value
        End With
        With dgvDetail
            f.ItemID = .Item("ItemID", _iRow).Value
            f.ColorID = .Item("ColorID", _iRow).Value
            ' ItemSize goes through CInt, while the other cells are assigned as they are.
            f.ItemSize = CInt(.Item("ItemSize", _iRow).Value)
            f.InvQty = .Item("InvQty", _iRow).Value
            f.Load()
            ' The caller's _IsCalculating state is saved and restored, so loops that already set
            ' it to True keep it True.
            Dim _Calc As Boolean = _IsCalculating
            _IsCalculating = True
            ' A volume price fills VolCost and recalculates from it; otherwise InvCost is filled
            ' and recalculated.
            If f.IsVolPrice = True Then
                .Item("VolCost", _iRow).Value = f.VolCost
                AmtCalc("VolCost", _iRow)
            Else
                .Item("InvCost", _iRow).Value = f.InvCost
                AmtCalc("InvCost", _iRow)
            End If
            _IsCalculating = _Calc

        End With
    End Sub
#End Region

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        ' Opens menu IMI of module IV in drill-down mode, using lblMRowID as both the EntryID and
        ' the RowID.
        Dim m As JS_MenuRun = New JS_MenuRun
        With m
            .IsThrilldown = True
            .ModuleID = "IV"
            .MenuID = "IMI"
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        MenuAll.JS_TransOpen(m)
    End Sub
#Region "Invoice"
    'Hop dong Cong chua
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        If nudiStatus.Value > 0 Then Exit Sub
        ' Allowed only while the document is editable and no PO is linked, that is, while lblPOID
        ' is empty.
        If lblPOID.Text.Equals("") = False Then Exit Sub
        Dim f As AL_frmItemSelected = New AL_frmItemSelected
        With f
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                CFILoad(.RowID)
            End If
        End With
    End Sub
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim dt As DataTable = New DataTable
        Dim sp As String = "PI_spPurchasingItemDetail_CFI"
        Dim ParentIDList() As String = {"@SessionID"}
        Dim ParentValueList() As Object = {_SessionID}
        dt = Data.JS_fReturnDataTable(sp, ParentIDList, ParentValueList, True)
        ' ikq stays 1 for a null or empty result, which exits before _dtD is touched.
        Dim ikq As Integer = 1
        If dt Is Nothing = False Then
            If dt.Rows.Count > 0 Then
                ikq = 0
            End If
        End If
        If ikq = 1 Then Exit Sub
        ' Because preserveChanges is False, rows with a matching key take the incoming values, the
        ' opposite of LoadPO.
        _dtD.Merge(dt, False, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD
        dgvDetail.EnterMode = 2
        Subs.JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
#End Region

#Region "Infor"

#Region "Excel"
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Using disposes the import dialog on every exit path, including cancel.
        Using f As JS_frmImport = New JS_frmImport(MenuID)
        If f.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The imported lines, looked up by Common.JS_OutputName, replace _dtD entirely.
        _dtD = Data.JS_fReturnDataTable("PI_spPurchasingItemDetail_Imp", _
                                        New String() {"@OutputName"}, New Object() {Common.JS_OutputName}, True)
        dgvDetail.DataSource = _dtD
        For i As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            ' Imported rows are recalculated through VATCalc rather than QtyCalc.
            VATCalc("VATID", i)
            LockCell(i)
            _IsCalculating = False
        Next
        End Using
    End Sub
#End Region


#End Region

#End Region

#End Region

#Region "Find"
#End Region

#End Region

#Region "Tool"
    Private Sub btnAllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllo.Click
        sptItem.SelectedTabIndex = 0
        ' Commits pending row changes before the table is handed to the summary dialog, which
        ' receives the column names as strings.
        _dtD.AcceptChanges()
        Dim f As AP_frmItemSum = New AP_frmItemSum
        With f
            .MenuAllow = MenuAllow
            .ItemID = "ItemID"
            .ItemName = "ItemName"
            .ColorID = "ColorID"
            .ItemSize = "ItemSize"
            .iStatus = Status
            .Data = _dtD
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Rows are recalculated only when the dialog returns OK.
                For i As Integer = 0 To dgvDetail.RowCount - 1
                    _IsCalculating = True
                    QtyCalc("InvCost", i)
                    _IsCalculating = False
                Next
            End If
        End With
    End Sub
#End Region

#Region "List"
#End Region

#End Region

#End Region

End Class
