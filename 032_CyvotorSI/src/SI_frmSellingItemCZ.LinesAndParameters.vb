Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL

Partial Public Class SI_frmSellingItemCZ
    Inherits JS_Form

    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvItem
            ' Each edit is ignored unless Status is above 1. An error anywhere jumps to Exitsub,
            ' which clears _IsCalculating so one failed calculation does not block every later
            ' edit.
            Return String.Compare(CStr(.Item("InvUMID", _Row).Value), CStr(.Item("VolUMID", _Row).Value)) = 0
        End With
    End Function
    Private Sub dgvItem_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellValueChanged
        On Error GoTo Exitsub
        If (e.ColumnIndex < 0) OrElse (Status <= 1) OrElse (dgvItem.CurrentCell Is Nothing) Then Exit Sub
        Dim _ColName As String = dgvItem.Columns(e.ColumnIndex).Name
        With dgvItem
            Select Case _ColName
                Case "ItemID"
                    ' A negative SelectedIndex means no entry of the item list is selected, so
                    ' nothing is copied and the row keeps its old values.
                    Dim _Col As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    If _Col.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Col.ColValue("VolUMID")
                    ' The item's own store fills StoreID only when the profile has an empty
                    ' StoreID1.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = _Col.ColValue("StoreID")
                    .Item("VATID", e.RowIndex).Value = _Col.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = _Col.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Col.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _Col.ColValue("Factor")
                    ' Factor is locked when the item has a fixed factor, or when both unit ids are
                    ' the same text as IsSameUM compares them.
                    .Item("Factor", e.RowIndex).ReadOnly = (.Item("IsFixedFactor", e.RowIndex).Value OrElse (IsSameUM(e.RowIndex)))
                    ' The item's inventory account is written into dgvAcct at the same row index
                    ' as this item row.
                    dgvAcct.Item("InvAcctID", e.RowIndex).Value = _Col.ColValue("InvAcctID")
                    ' Passing False reprices from the price and discount lists only when the order
                    ' side does not already supply them.
                    SellPrice(e.RowIndex, False)
                Case "Length", "Width"
                    ' The glass size names its colour code; an M2 item is priced per sheet area.
                    .Item("ColorID", e.RowIndex).Value = Funs.JS_fDimensionID(CType(.Item("Length", e.RowIndex).Value, Integer), CType(.Item("Width", e.RowIndex).Value, Integer))
                    ' M2 items turn the sheet size into Factor. For example, Length 1200 and Width
                    ' 800 give 960000 / 1000000 = 0.96, so Factor becomes 1 / 0.96 ≈ 1.0417 and
                    ' VolQty becomes 1.
                    If .Item("InvUMID", e.RowIndex).Value.Equals("M2") Then
                        Dim _Factor As Decimal = CType(.Item("Length", e.RowIndex).Value * .Item("Width", e.RowIndex).Value / 1000000, Decimal)
                        ' A zero Length or Width gives a zero area, so Factor and VolQty keep
                        ' their old values instead of dividing by zero.
                        If _Factor <> 0 Then
                            .Item("Factor", e.RowIndex).Value = 1 / _Factor
                            .Item("VolQty", e.RowIndex).Value = 1
                        End If
                    End If
                    ' Runs for every item, M2 or not, and copies the new size to the rows whose
                    ' PRowID points at this row.
                    ColorIDChanged(e.RowIndex)
                ' This branch runs when the user edits these columns, and may also run when the
                ' Length and Width case writes ColorID.
                Case "ColorID", "ItemSize"
                    SellPrice(e.RowIndex, False)
                Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", _
                "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                    ' The calculation routines write other columns of the row, which would
                    ' re-enter this handler. The flag makes those nested changes return at once.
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
            End Select
        End With
        ' Leaves before the label, so the normal path never reaches the error cleanup.
        Exit Sub
Exitsub:
        _IsCalculating = False
    End Sub
    ''' <summary>
    ''' Leaving a cell on the last row after an ItemID is set appends a fresh row, so a blank entry
    ''' row stays at the end.
    ''' </summary>
    Private Sub dgvItem_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvItem
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' The DBNull test comes first, and OrElse skips the text comparison for a null cell.
            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then Exit Sub
            DataAddRow()
        End With
    End Sub
    ''' <summary>
    ''' The handler is wired to both Click and Enter, but it acts only on an empty grid. It adds the
    ''' first row when BefDetail returns True.
    ''' </summary>
    Private Sub dgvItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItem.Click, dgvItem.Enter
        If Status <= 1 Then Exit Sub
        If dgvItem.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
    ''' <summary>
    ''' Only InvCost, VolCost and AmtCost trigger CostCalc. The handler shares _IsCalculating with
    ''' the item grid, so neither grid's calculations re-enter while the other is running.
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
    ''' Works only while nudiStatus is 0 or below. It passes _dtD and the InvQty column name to
    ''' JS_sDelZero.
    ''' </summary>
    Private Sub btnDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        If nudiStatus.Value > 0 Then Exit Sub
        JS_sDelZero(_dtD, "InvQty")
    End Sub
    ''' <summary>
    ''' While the debt list is open, _FormLoading is True, so a second click is ignored until the
    ''' dialog closes.
    ''' </summary>
    Private Sub btnDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        If _FormLoading Then Exit Sub
        ' Stops when JS_fErrorPro reports a problem with the invoice customer combo.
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
        ' The dialog form is disposed only after ShowDialog returns.
        _frm.Dispose()
        _FormLoading = False
    End Sub
    Private Sub btnCB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCB.Click
        ' The check compares the currency text with _AP.BaseID. Any other currency shows the alert
        ' and stops.
        If Not cmbOrglID.Text.Equals(_AP.BaseID) Then JS_sShowAlert("Chức năng này chỉ sử dụng khi Phiếu bán hàng là tiền: " & _AP.BaseID, "Thông báo") : Exit Sub
        ' Also requires the RV menu permission before the form opens.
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
    ''' <summary>
    ''' While editing, the invoice date and debt date both follow the document date.
    ''' </summary>
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        If Status <= 1 Then Exit Sub
        cldInvDate.Value = cldDocumentDate.Value
        cldDebtDate.Value = cldDocumentDate.Value
    End Sub
    ''' <summary>
    ''' The name label updates at any Status. The invoice customer, payment, nation and delivery
    ''' fields are filled only while editing.
    ''' </summary>
    Private Sub cmbCusObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.SelectedIndexChanged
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
    ''' <summary>
    ''' The invoice customer list is reloaded whenever the customer data changes.
    ''' </summary>
    Private Sub cmbCusObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.DataChanged
        cmbInvObjectID.ReLoad()
    End Sub
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
        ' Invoice name, address, tax code, buyer and debt account are filled from the customer
        ' only while editing.
        If Status <= 1 Then Exit Sub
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
        ' The driver and truck fields are taken from the transporter only while editing.
        If Status <= 1 Then Exit Sub
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' The rate is first taken from ToDayRate. For the base currency it is then forced to 1 and
        ' the field is disabled.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        ' The base currency has rate 1, locked.
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            ' A foreign currency's rate stays editable.
            nudOrglRate.Enabled = True
        End If
    End Sub
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        ' While editing, a profile supplies defaults for the data type, currency, VAT account,
        ' job, cost, the five analysis codes and the no-VAT flag.
        If Status <= 1 Then Exit Sub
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
    ''' <summary>
    ''' The name labels are looked up from the system list, keyed by the list name and the value as
    ''' text, at any Status.
    ''' </summary>
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iSIStatus", nudiStatus.Value.ToString)
    End Sub
End Class
