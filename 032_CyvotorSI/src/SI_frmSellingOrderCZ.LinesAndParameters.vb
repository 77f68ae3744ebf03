' Handles the selling-order form's detail grid and header controls. Editing a grid cell is routed
' by column name to pricing and to quantity, amount, discount, VAT and commission calculations.
' Header selections copy defaults from customer, currency and profile combos into other fields.
' The handlers share the detail table _dtD and the _IsCalculating flag, which stops recalculations
' from re-entering. Most handlers do nothing when Status is 1 or less, so edits take effect only
' above that level.
Imports Cyvotor.Libs
#Region " Class: SI_frmSellingOrderCZ"
Partial Public Class SI_frmSellingOrderCZ
    Inherits Libs.JS_Form

    '-----------------------------------------------------------------------------------------------'

    '------------------------------------Event----------------------------------------------'
    Private Sub dgvItem_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub
        ' Clicks on the column header (row -1) or the row header (column -1) stop here, so every
        ' lookup below addresses a real cell.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        ' _RowID and _iItem are stored before the checks below, so they track the clicked row even
        ' when no dialog opens.
        _RowID = dgvDetail("RowID", e.RowIndex).Value
        _iItem = dgvDetail("iItem", e.RowIndex).Value

        With dgvDetail
            ' JS_fIsNull turns a null ItemID into "", so a line with no item exits here.
            If Funs.JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            If .Item("iItem", e.RowIndex).Value = 0 Then Exit Sub
            ' Only columns whose names contain "UMID", such as InvUMID and VolUMID, open the
            ' dialog.
            If Not .Columns(e.ColumnIndex).Name.Contains("UMID") Then Exit Sub
            ' The dialog gets header values, the row's item, size and quantities, and the whole
            ' detail table _dtD, which it can change directly.
            Dim f As New SI_frmSellingOrderCZS
            f.RowID = .Item("RowID", e.RowIndex).Value
            f.ObjectID = cmbCusObjectID.Text
            f.BranchID = cmbBranchID.Text
            f.SellDate = cldDocumentDate.Value
            f.OrglID = cmbOrglID.Text
            f.OrglRate = nudOrglRate.Value
            f.ItemID = .Item("ItemID", e.RowIndex).Value
            f.ItemName = .Item("ItemName", e.RowIndex).Value
            f.InvUMID = .Item("InvUMID", e.RowIndex).Value
            f.VolUMID = .Item("VolUMID", e.RowIndex).Value
            f.ColorID = .Item("ColorID", e.RowIndex).Value
            f.DLength = .Item("Length", e.RowIndex).Value
            f.DWidth = .Item("Width", e.RowIndex).Value
            f.InvQty = .Item("InvQty", e.RowIndex).Value
            f.VolQty = .Item("VolQty", e.RowIndex).Value
            ' The store comes from the profile's StoreID1 column, not from the row's own StoreID.
            f.StoreID = cmbProfileID.ColValue("StoreID1")
            f.DataDetail = _dtD
            ' Only after OK are rows whose InvQty is zero removed from _dtD, and then LockCell is
            ' called on the changed table.
            If f.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Subs.JS_sDelZero(_dtD, "InvQty")
                LockCell()
            End If
        End With
    End Sub
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Errors in this handler are reported to the user: the edit stays, and the flag is reset.
        On Error GoTo Err
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        Dim ColumnName As String
        Dim colCurrent As Cyvotor.Libs.JS_GridColComboEx
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            ColumnName = .Columns(e.ColumnIndex).Name
            Select Case ColumnName
                Case "ItemID"
                    colCurrent = .Columns(e.ColumnIndex)
                    ' SelectedIndex below 0 means the typed ItemID matched no list entry, so the
                    ' row's other columns stay as they were.
                    If colCurrent.SelectedIndex < 0 Then Exit Select
                    .Item("ItemName", e.RowIndex).Value = colCurrent.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = colCurrent.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = colCurrent.ColValue("VolUMID")
                    'If klg tu dong dien kho thi:
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = colCurrent.ColValue("StoreID")
                    .Item("VATID", e.RowIndex).Value = colCurrent.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = colCurrent.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = colCurrent.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = colCurrent.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = colCurrent.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = colCurrent.ColValue("Factor")
                    ' The double negation reduces to ReadOnly = IsFixedFactor OrElse IsSameUM. For
                    ' example, a non-fixed item with InvUMID "M2" and VolUMID "PCS" gets an
                    ' editable Factor, and a non-fixed item whose units match does not.
                    .Item("Factor", e.RowIndex).ReadOnly = Not (Not CType(.Item("IsFixedFactor", e.RowIndex).Value, Boolean) AndAlso Not IsSameUM(e.RowIndex))
                    SellPrice(e.RowIndex)
                Case "Length", "Width"
                    ' Length and Width are cast to Integer and combined by JS_fDimensionID into
                    ' the row's ColorID.
                    .Item("ColorID", e.RowIndex).Value = Funs.JS_fDimensionID(CType(.Item("Length", e.RowIndex).Value, Integer), CType(.Item("Width", e.RowIndex).Value, Integer))
                    If .Item("InvUMID", e.RowIndex).Value.Equals("M2") Then
                        ' For M2 items, Length 2000 and Width 500 give 2000*500/1000000 = 1, so
                        ' Factor 1. Length 1000 and Width 500 give 0.5, so Factor 2. VolQty is set
                        ' to 1 in both cases. A zero dimension skips this and avoids dividing by
                        ' zero.
                        Dim factor As Decimal = CType(.Item("Length", e.RowIndex).Value * .Item("Width", e.RowIndex).Value / 1000000, Decimal)
                        If factor <> 0 Then
                            .Item("Factor", e.RowIndex).Value = 1 / factor
                            .Item("VolQty", e.RowIndex).Value = 1
                        End If
                    End If
                    ' Runs for every Length or Width edit, whether or not the unit is M2.
                    ColorIDChanged(e.RowIndex)
                Case "ColorID", "ItemSize"
                    SellPrice(e.RowIndex)
                Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                    ' The calc routines write other cells in this row. While the flag is set, the
                    ' nested CellValueChanged events for these columns exit here, so only the
                    ' column the user edited drives the calculation.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Select Case ColumnName
                        Case "Factor", "InvQty", "VolQty"
                            QtyCalc(ColumnName, e.RowIndex)
                        Case "InvUnit", "VolUnit"
                            AmtCalc(ColumnName, e.RowIndex)
                        Case "OrglAmtBefDisc"
                            AmtCalc(ColumnName, e.RowIndex)
                        Case "DiscPercent", "OrglAmtDisc"
                            DiscCalc(ColumnName, e.RowIndex)
                        Case "VATID", "BaseAmtVAT"
                            VATCalc(ColumnName, e.RowIndex)
                        Case "ComUnit", "ComOrglAmt"
                            ComCalc(ColumnName, e.RowIndex)
                    End Select
                    ' Reached only if the routine returns normally. An error jumps to Err, which
                    ' also clears the flag, so it is never left set.
                    _IsCalculating = False
                Case "Date1"
                    ' Keeps Date1 no later than Date2. Writing the other date raises this event
                    ' again, finds a difference of 0 and stops.
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                Case "Date2"
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
            End Select
        End With
        Exit Sub
Err:
        ' The flag is cleared before the alert so that later edits are not blocked by a failed
        ' calculation.
        _IsCalculating = False
        Subs.JS_sShowAlert(Err.Description, "Thông báo")
    End Sub
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            ' String.Compare returns 0 only for equal strings, so unit IDs that differ only in
            ' letter case count as different.
            If String.Compare(.Item("InvUMID", _Row).Value, .Item("VolUMID", _Row).Value) = 0 Then Return True Else Return False
        End With
    End Function
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only the last grid row is checked. Once its ItemID is filled, a new row is appended
            ' so there is always a blank line at the end.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' OrElse tests for DBNull before comparing with "", so a null ItemID never reaches the
            ' string comparison.
            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then Exit Sub
            DataAddRow()
        End With
    End Sub
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        ' Click and Enter both add the first row, and only when the grid is empty and BefDetail
        ' returns True.
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
    Private Sub dgvDetail_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvDetail.UserDeletingRow
        With dgvDetail
            ' A positive iLock cancels the deletion and leaves the row in place.
            If .Item("iLock", e.Row.Index).Value > 0 Then
                e.Cancel = True
                Subs.JS_sShowAlert("Dòng này đã bị khóa. Do đã có Đơn hàng con, KHNL, KHSX hoặc LSX/LGC hoặc đã giao hàng.", "Thông báo")
            End If
        End With
    End Sub
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        ' Keeps the borrow date on or after the document date.
        If cldBorrowDate.Value < cldDocumentDate.Value Then cldBorrowDate.Value = cldDocumentDate.Value
    End Sub
    Private Sub cmbCusObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.SelectedIndexChanged
        ' The name is shown even when Status is 1 or less. The other defaults below are applied
        ' only when Status is above 1.
        txtCusObjectName.Text = cmbCusObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbInvObjectID.Text = cmbCusObjectID.Text
        cmbPaymentID.Text = cmbCusObjectID.ColValue("PaymentID")
        '-----Code them: 09/12/2011
        cmbDevNationID.Text = CStr(cmbCusObjectID.ColValue("NationID"))
        txtDevName.Text = txtCusObjectName.Text
        txtDevAddress.Text = cmbCusObjectID.ColValue("Address")
        chkIsBorrow.Checked = cmbCusObjectID.ColValue("IsBorrow")
        '-----------------------

        '-----Yeu cau xoa chi tiet don ban hang neu da ap dung 14/08/2012
        If Not lblSQID.Text.Equals("") Then _dtD.Rows.Clear()
        'Neu chon he thong muc tin khac
        If Not lblSOID.Text.Equals("") Then _dtD.Rows.Clear()
        '------- end
    End Sub
    Private Sub cmbCusObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.DataChanged
        cmbInvObjectID.ReLoad()
    End Sub
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
    End Sub
    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalemanName.Text = cmbSalesmanID.ColValue(1)
    End Sub
    Private Sub nudiSOType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiSOType.ValueChanged
        txtiSOTypeName.Text = Funs.JS_fSystemListGet("iSOType", nudiSOType.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = Funs.JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = Funs.JS_fSystemListGet("iSOStatus", nudiStatus.Value.ToString)
    End Sub
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' The rate starts as the currency's ToDayRate. The base currency then forces it to 1 and
        ' locks it.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        '----Code them: 14/02/2012
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
        '-------- End
    End Sub
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' Setting cmbOrglID.Text can raise that combo's SelectedIndexChanged, which then refreshes
        ' the exchange rate.
        cmbOrglID.Text = CType(cmbProfileID.ColValue("OrglID"), String)
        nudiSOType.Text = CType(cmbProfileID.ColValue("iType"), String)
    End Sub
    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading acts as a busy flag, so a second click is ignored while the debt dialog is
        ' open. It is reset after ShowDialog returns.
        If _FormLoading Then Exit Sub
        ' The form exits if JS_fErrorPro returns True for the customer combo at the current
        ' Status.
        If Funs.JS_fErrorPro(cmbCusObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim f As New Cyvotor.ALL.AL_frmDebtBalList
        With f
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbCusObjectID.Text
            .ObjectName = CType(txtCusObjectName.Text, String)
            .DebtAcctID = "%"
            .iData = 1
            .Memo = CType(txtMemoVN.Text, String)
            .Is1Row = False
            .IsView = True
            .ShowDialog(Me)
        End With
        _FormLoading = False
    End Sub
    Private Sub btnCB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCB.Click
        ' Runs only for orders in the base currency, and only when the "RV" menu permission allows
        ' it.
        If Not cmbOrglID.Text.Equals(_AP.BaseID) Then
            Subs.JS_sShowAlert("Chức năng này chỉ sử dụng khi Đơn hàng là tiền: " & _AP.BaseID, "Thông báo")
            Exit Sub
        End If
        Dim mMenuAllow As New JS_MenuAllow("RV")
        If Not mMenuAllow.Allow Then
            Subs.JS_sShowAlert("Anh/Chị không có quyền thực hiện chức năng này.", "Thông báo")
            Exit Sub
        End If
        Dim f As New SI_frmSellingOrderCB
        With f
            .MenuAllow = MenuAllow
            .RowID = lblMRowID.Text
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        Subs.JS_sDelZero(_dtD, "InvQty")
    End Sub

    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        With dgvDetail
            ' Reprices every row, then recomputes its amounts from InvUnit. _IsCalculating is not
            ' set here, so cell writes made by these calls still pass through the CellValueChanged
            ' handler.
            For R As Integer = 0 To .RowCount - 1
                SellPrice(R)
                AmtCalc("InvUnit", R)
            Next
        End With
    End Sub
End Class
#End Region
