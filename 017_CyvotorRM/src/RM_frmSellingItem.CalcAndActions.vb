' Drives the line-item arithmetic, keypad entry, toolbar actions and database save and delete for
' a retail selling form. Any amount edit runs one chain: AmtCalc (with UnitCalc when the amount
' itself was typed), then DiscCalc, then VATCalc, then Summary, which copies grid totals into the
' header fields. Toolbar handlers share the master table _dt, its binding source bds and the
' status on JS_ActionBar1, and most of them end by reloading the detail grid through LoadDetail.
' SaveAll runs its checks in a fixed order before Save writes the header in one SQL transaction.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Imports System.Data
Imports System.Windows.Forms

Imports System.Data.SqlClient

Partial Public Class RM_frmSellingItem
    Inherits JS_Form

    ''' <summary>
    ''' Appends a detail row and fills its account columns from the selected profile's AcctID2,
    ''' AcctID3 and AcctID4 values, so a profile must be chosen before rows are added.
    ''' </summary>
    Private Sub DataAddRow()
        JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)
            .Item("SOMRowID") = "" : .Item("SODRowID") = ""
            .Item("CostAcctID") = cmbProfileID.ColValue("AcctID2")
            .Item("SaleAcctID") = cmbProfileID.ColValue("AcctID3")
            .Item("DiscAcctID") = cmbProfileID.ColValue("AcctID4")
            .Item("StoreID") = _RM.StoreID
        End With
    End Sub
    ''' <summary>
    ''' Derives the unit price from a typed line amount, for example 60000 over quantity 3 gives
    ''' 20000. With zero quantity the unit is forced to 0 only when the amount is nonzero, and when
    ''' both are zero the unit is left unchanged.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "BaseAmtBefDisc"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("BaseAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    ElseIf .Item("BaseAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = 0
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Quantity or unit edits rebuild the line amount, while an amount edit derives the unit
    ''' instead. Either way the discount is then recomputed from its percent, so a typed discount
    ''' amount is replaced by percent times the new amount.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvQty", "InvUnit"
                    .Item("BaseAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                Case "BaseAmtBefDisc" : UnitCalc("BaseAmtBefDisc", _iRow)
            End Select
        End With
        DiscCalc("DiscPercent", _iRow)
    End Sub
    ''' <summary>
    ''' The percent branch rounds the discount to _AP.DecBase decimals, for example 5 percent of
    ''' 60000 gives 3000. The amount branch derives the percent without rounding, so 3000 of 60000
    ''' gives 5, and a zero line amount sets the percent to 0 instead of dividing. Both branches
    ''' continue into VATCalc.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("BaseAmtDisc", _iRow).Value = Decimal.Round((.Item("BaseAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value) / 100, _AP.DecBase)
                Case "BaseAmtDisc"
                    If .Item("BaseAmtBefDisc", _iRow).Value <> 0 Then .Item("DiscPercent", _iRow).Value = (.Item("BaseAmtDisc", _iRow).Value / .Item("BaseAmtBefDisc", _iRow).Value) * 100 Else .Item("DiscPercent", _iRow).Value = 0
            End Select
        End With
        VATCalc("VATID", _iRow)
    End Sub
    ''' <summary>
    ''' The VATID branch sends the discounted amount (amount before discount minus discount) through
    ''' JS_VATCalc and writes back the three VAT columns. The BaseAmtVAT branch keeps a hand-typed
    ''' VAT figure and only re-adds it to the pre-VAT amount.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim _VATCalc As New JS_VATCalc
                    _VATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' With the earlier example, 60000 minus 3000 gives 57000 as the amount VAT is
                    ' worked out on.
                    _VATCalc.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _VATCalc.IsOrgl = False : _VATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VATCalc.AmtAftVAT
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
        End With
        Summary()
    End Sub
    ''' <summary>
    ''' Returns early when the grid has no columns yet, since there are no summary values to read at
    ''' that point.
    ''' </summary>
    Private Sub Summary()
        If dgvDetail.ColumnCount <= 0 Then Exit Sub
        dgvDetail.Summary()
        nudBaseAmtAftVAT.Value = dgvDetail.SummaryGet("BaseAmtAftVAT")
        nudBaseAmtDisc.Value = dgvDetail.SummaryGet("BaseAmtDisc")
        '------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' CInt of False is 0 and of True is -1, so the digit is appended unless the text already holds
    ''' a point and this key is also a point. This allows at most one decimal separator. The caret
    ''' is put back at the end so typing continues there.
    ''' </summary>
    Private Sub btnNumbad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CInt(txtItemSeri.Text.ToString.Contains(".") AndAlso sender.Tag.Equals(".")) = 0 Then
            txtItemSeri.Text &= sender.Tag : txtItemSeri.Focus() : txtItemSeri.Select(txtItemSeri.TextLength, 0)
        End If
    End Sub


    ''' <summary>
    ''' Turns the typed number into the quantity for the next item and clears the entry box. Text
    ''' that is not numeric gives a quantity of 1.
    ''' </summary>
    Private Sub btnMultiply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMultiply.Click
        If IsNumeric(txtItemSeri.Text) Then nudInvQty.Value = txtItemSeri.Text Else nudInvQty.Value = 1
        txtItemSeri.Text = ""
        txtItemSeri.Focus() : txtItemSeri.Select(txtItemSeri.TextLength, 0)
    End Sub
    ''' <summary>
    ''' With no selection the last character is removed, otherwise only the selected span. The
    ''' length guard stops Substring from getting a negative length on empty text.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If txtItemSeri.TextLength > 0 Then
            If txtItemSeri.SelectionLength = 0 Then
                txtItemSeri.Text = txtItemSeri.Text.ToString.Substring(0, txtItemSeri.TextLength - 1)
            Else
                txtItemSeri.Text = txtItemSeri.Text.ToString.Remove(txtItemSeri.SelectionStart, txtItemSeri.SelectionLength)
            End If
        End If
        txtItemSeri.Focus() : txtItemSeri.Select(txtItemSeri.TextLength, 0)
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        AddNew()
    End Sub
    Private Sub btnNew_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        AddNew()
    End Sub
    ''' <summary>
    ''' Adds a blank master row, moves bds onto it and fills defaults from the shift and from the
    ''' _RM setup. When the profile list has one entry it is picked automatically and the none-VAT
    ''' box copies its IsNoneVAT flag.
    ''' </summary>
    Private Sub AddNew()
        sptList.SelectedTabIndex = 1
        _dt.Rows.Add() : bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldInvDate.Value = Today
        nudInvValue.Value = 0
        cmbBranchID.Text = JS_BranchID
        cmbCusObjectID.Text = _RM.ObjectID

        cmbSalesmanID.Text = _RM.SalemanID
        cmbRetailID.Text = _RM.RetailID
        cmbShiftID.Text = _ShiftID

        txtInvMode.Text = "CK/TM"
        txtMemoVN.Text = _RM.MemoVN
        nudBasePayAmt.Value = 0
        nudInvValue.Value = 0
        chkIsLocked.Checked = False
        If cmbProfileID.ItemCount = 1 Then
            cmbProfileID.SelectedIndex = 0 : chkIsNoneVAT.Checked = cmbProfileID.ColValue("IsNoneVAT")
        End If
        '------------------------------------------------------
        LoadDetail(lblMRowID.Text)
        ' Set after LoadDetail so the keypad quantity starts at 1 for the first item of the new
        ' document.
        nudInvQty.Value = 1
    End Sub


    ''' <summary>
    ''' A true result from AP_fLockDebt turns Edit off, and the next check then leaves before the
    ''' status changes. If AP_DateLocked.Check returns true the document date stays editable and
    ''' gets focus; otherwise the date is disabled and focus goes to the branch.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        Dim _Lock As Boolean = AP_fLockDebt(lblMRowID.Text)
        If _Lock Then JS_ActionBar1.EditEnable = False
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        '============================================================
        JS_ActionBar1.Status = JS_eStatus.Edit
        LoadDetail(lblMRowID.Text)
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as edit: a true result from AP_fLockDebt turns Delete off before
    ''' the delete step runs.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        Dim _Lock As Boolean = False : _Lock = AP_fLockDebt(lblMRowID.Text)
        If _Lock Then JS_ActionBar1.DelEnable = False
        If Not JS_ActionBar1.DelEnable Then Exit Sub
    End Sub
    ''' <summary>
    ''' The document number is read before Del runs, because Del moves the binding position to
    ''' another row.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocumenetID As String = txtDocumentID.Text
        If Del() Then Call JS_sAuditLog(MenuID, "Delete", _DocumenetID, 0)
    End Sub
    ''' <summary>
    ''' RejectChanges drops any unsaved edits to _dt, including a row added by AddNew, and the
    ''' detail grid is then reloaded for whichever master row is current.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges() : LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' The GJ tag prints directly. Inv prints only when the none-VAT box is clear and the invoice
    ''' value is above zero; otherwise a Vietnamese alert says the invoice cannot be printed.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Dim _Tag As Object = Sender.Tag
        '-------------------------------------------------------
        If _Tag = "GJ" Then
            Call Print("GJ")
        ElseIf _Tag = "Inv" Then
            If Not chkIsNoneVAT.Checked AndAlso nudInvValue.Value > 0 Then
                Call Print("Inv")
            Else
                JS_sShowAlert("Phiếu này là phiếu Không hạch toán thuế GTGT." & vbCrLf & "Không in hóa đơn được." & vbCrLf & "Vui lòng kiểm tra lại.", "Thông báo")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whenever Status is above 1, _AP and _RM are rebuilt and the entry tab is shown, so settings
    ''' changed elsewhere are read again. The ID button is enabled from CanEdit when Status is 1,
    ''' always when it is 2, and never otherwise. The document number is locked when the transaction
    ''' numbers itself or when Status is 3.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then _AP = New JS_APSetup : _RM = New RM_Setup : sptList.SelectedTabIndex = 1
        '--------------------------------------------------------------------------------
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False : dgvDetail.EnterMode = 1
        '--------------------------------------------------------------------------------
        btnNew.Enabled = JS_ActionBar1.AddEnable
        btnCash.Enabled = JS_ActionBar1.PrintEnable : btnSave.Enabled = JS_ActionBar1.SaveEnable
        btnBill1.Enabled = JS_ActionBar1.PrintEnable : btnBill2.Enabled = JS_ActionBar1.PrintEnable
        cldBirthday.Enabled = JS_ActionBar1.SaveEnable : btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        '----------------------------------------------------------------------------
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
        If txtItemSeri.Enabled Then txtItemSeri.Focus()
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        SaveAll()
    End Sub
    Private Sub btnSave_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveAll()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Call Print(MenuID)
    End Sub

    ''' <summary>
    ''' The row is removed from bds only after the stored procedure succeeds, and AcceptChanges
    ''' stops the removal from remaining a pending change in _dt. After that the position is moved
    ''' back one row when the last row was deleted (for example index 4 of 5 leaves 4 rows, so
    ''' position 3), and kept on the same index otherwise.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim _DeletedRow As Integer = bds.Position
        '-----------------------------------------------------------------------
        If JS_fExecuteNonQuery("SI_spSellingItem_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then
            Del = True
            bds.RemoveAt(_DeletedRow) : _dt.AcceptChanges()
            LockEdit()
            If _DeletedRow = bds.Count Then
                bds.Position = _DeletedRow - 1
            ElseIf _DeletedRow > 0 Then
                bds.Position = _DeletedRow
            End If
        End If
    End Function
    ''' <summary>
    ''' A new RowID is made on every attempt and sent to Save as the session ID. The VIP row ID is
    ''' created only once. Each step that returns False stops the save. The duplicate-number check
    ''' comes after AutoID so it tests the number that will actually be stored.
    ''' </summary>
    Public Sub SaveAll()
        RowID = JS_NewID()
        If lblVIPRowID.Text = "" Then lblVIPRowID.Text = JS_NewID()
        '----------------------------------------------------------------------------
        If Not BefSave() Then Exit Sub
        If Not SaveDetail() Then Exit Sub
        If Not SaveVIP() Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : txtDocumentID.Focus() : Exit Sub
        End If
        '----------------------------------------------------------------------------
        Dim _iSave As Byte = Status
        If Save() Then
            LockEdit() : LoadDetail(lblMRowID.Text)
            Call JS_sAuditLog(MenuID, IIf(_iSave = JS_eStatus.AddNew, "Add", "Edit"), txtDocumentID.Text, 0)
            ' A cash receipt is made only when a paid amount was entered, and only after the
            ' document is saved.
            If nudBasePayAmt.Value <> 0 Then CashReceipt()
        End If
    End Sub
    ''' <summary>
    ''' Writes the whole header through one stored procedure call inside a transaction. Several
    ''' flags and codes are fixed here, including OrglRate 1 with OrglID set to _AP.BaseID, and
    ''' nulls for the cost and analysis codes. Returns True only after Commit succeeds.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim Cmd As New SqlCommand, CNN As New SqlConnection(AP_Code.CNN())
        Dim Trans As SqlTransaction = Nothing
        Try
            CNN.Open() : Trans = CNN.BeginTransaction("A")
            With Cmd
                .Connection = CNN : .CommandTimeout = 0 : .Transaction = Trans
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spSellingItem_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                .Parameters.AddWithValue("@OrglRate", 1)
                .Parameters.AddWithValue("@ObjectID", cmbCusObjectID.Text)
                .Parameters.AddWithValue("@SalesmanID", cmbSalesmanID.Text)
                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@VATCostAcctID", cmbProfileID.ColValue("AcctID1"))
                .Parameters.AddWithValue("@JobID", _RM.JobID)
                .Parameters.AddWithValue("@CostID", DBNull.Value)
                .Parameters.AddWithValue("@ACode1ID", DBNull.Value)
                .Parameters.AddWithValue("@ACode2ID", DBNull.Value)
                .Parameters.AddWithValue("@ACode3ID", DBNull.Value)
                .Parameters.AddWithValue("@ACode4ID", DBNull.Value)
                .Parameters.AddWithValue("@ACode5ID", DBNull.Value)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(nudInvValue.Value))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)
                .Parameters.AddWithValue("@VIPRowID", lblVIPRowID.Text)
                .Parameters.AddWithValue("@BasePayAmt", nudBasePayAmt.Value)
                .Parameters.AddWithValue("@BaseChangeAmt", nudBaseChangeAmt.Value)
                .Parameters.AddWithValue("@RetailID", cmbRetailID.Text)
                .Parameters.AddWithValue("@ShiftID", cmbShiftID.Text)
                .Parameters.AddWithValue("@IsST", 0)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsVATCost", 0)
                .Parameters.AddWithValue("@IsFixedCost", 0)
                .Parameters.AddWithValue("@IsBill", 1)
                .Parameters.AddWithValue("@iData", 1)
                .Parameters.AddWithValue("@iApp", 2)
                .Parameters.AddWithValue("@iStatus", 0)
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery() : End With
            '-----------------------------------------------------------------------------------------------
            Trans.Commit() : bds.EndEdit() : Save = True
        Catch _err As Exception
            ' Rollback has its own Try because Trans is still Nothing when the connection failed
            ' to open. Any error there is discarded so the original message is the one shown.
            Try : Trans.Rollback() : Catch ex As Exception : End Try
            JS_sErrShow(_err.Message, "Thông báo lỗi ...")
        Finally : CNN.Close() : CNN.Dispose() : Cmd.Dispose() : End Try
    End Function

End Class
