' Handles the save, undo, status-change and print actions of the selling-item entry form, plus
' helpers that prepare detail rows. A save runs as a chain of guards. The detail rows are written
' first to a temporary store, keyed by the session value in RowID. Then location, item balance,
' sales-order limits, automatic numbering and document-number uniqueness are checked. Only after
' all of these pass is the header written in its own transaction. Printing builds a document list
' under the same session key, prints it and then deletes it.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Conts

Imports Cyvotor.Dock
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports Cyvotor.CZ

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering

Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class SI_frmSellingItem
    Inherits JS_Form

#Region "Action Bar"


    ''' <summary>
    ''' Each guard exits silently on failure. The checks that receive RowID run after SaveDetail, so
    ''' the detail rows for this session have already been written when they run.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim IsSave As Byte
        ' A fresh value on every click ties this attempt's temporary detail rows and the header
        ' save together through @SessionID.
        RowID = JS_NewID

        If BefSave = False Then Exit Sub
        If SaveDetail = False Then Exit Sub
        If JS_fCheckLocation(TransID, RowID) = False Then Exit Sub

        If CheckItemBal() = False Then Exit Sub
        If IsOverSO(RowID) Then Exit Sub
        ' AutoID runs before the duplicate check, so an automatically assigned number is also
        ' tested for uniqueness.
        If AutoID() = False Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Status is captured before Save and LockEdit run, so the audit entry reflects the mode of
        ' this save. Status 2 is logged as "Add" and any other value as "Edit".
        IsSave = Status
        If Save() Then
            ' After the commit, the detail grid is reloaded from the database for the saved
            ' document.
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(IsSave = 2, "Add", "Edit"), txtDocumentID.Text, 0)
            If _Trans.IsMsg Then ButtonStatus("MSG")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after the stored procedure has run and the transaction has committed. Any
    ''' exception rolls back, shows the message and leaves the initial False as the result. The
    ''' connection is opened here and owned by this call.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim mCmd As New SqlCommand
        Dim mCNN As New SqlConnection(AP_Code.CNN)
        Dim mTrans As SqlTransaction = Nothing
        Try
            mCNN.Open()
            mTrans = mCNN.BeginTransaction("A")
            With mCmd
                .Connection = mCNN
                ' A CommandTimeout of 0 lets the procedure run without an ADO.NET time limit.
                .CommandTimeout = 0
                .Transaction = mTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingItem_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DebtDate", cldDebtDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbCusObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@SalesmanID", cmbSalesmanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)

                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@VATCostAcctID", cmbVATCostAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)

                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                .Parameters.AddWithValue("@InvNo", txtInvNo.Text)
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)

                .Parameters.AddWithValue("@TransporterID", cmbTransporterID.Text)
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text)
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevPayment", txtDevPayment.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@CusNumber", txtCusNumber.Text)
                .Parameters.AddWithValue("@CusDate", cldCusDate.Value)
                .Parameters.AddWithValue("@CusContract", txtCusContract.Text)
                .Parameters.AddWithValue("@CusItem", txtCusItem.Text)
                .Parameters.AddWithValue("@CusTruck", txtCusTruck.Text)

                ' IsBill and IsST are always sent as 0 from this form, whatever the document
                ' holds.
                .Parameters.AddWithValue("@IsBill", 0)
                .Parameters.AddWithValue("@IsST", 0)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsVATCost", chkIsVATCost.Checked)
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked)
                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                ' The Tag of the document-number box carries the automatic-numbering text. A null
                ' Tag is sent as an empty string.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' The current action status goes as @iSave, and the session value links this
                ' header to the detail rows that SaveDetail stored.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' Pending binding-source edits are ended only after a successful commit.
            bds.EndEdit()
            Return True
        Catch ex As Exception
            ' If Open failed, mTrans is still Nothing and the Rollback call throws. The empty
            ' Catch absorbs that, and any rollback error, so the original message is the one
            ' shown.
            Try
                mTrans.Rollback()
            Catch exp As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block runs on both the success and failure paths, including after Return
            ' True.
            mCNN.Close()
            mCNN.Dispose()
            mCmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' RejectChanges restores the header table to its last accepted values. The details are then
    ''' reloaded from the database, because in-grid detail edits are not reverted by this call.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the transaction settings each time the mode changes. For statuses above 1 it also
    ''' reloads the AP and SI setups and switches to tab 1. The remaining lines enable or disable
    ''' controls by Status and CloseButton.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            _AP = New JS_APSetup

            _SI = New JS_SISetup

            SuperTabControl1.SelectedTabIndex = 1

            ' String.Compare is case-sensitive here. When the currency equals the base currency
            ' (for example "VND" against "VND"), the rate is forced to 1 and locked. "vnd" would
            ' not match and would leave the rate editable.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext
        dgvAcct.AllowUserToAddRows = False

        ' Not Status <> 2 is the same as Status = 2, so the Excel button is enabled only in status
        ' 2 and only when CloseButton is False.
        btnExcel.Enabled = Not Me.CloseButton AndAlso Not Status <> 2
        btnSO.Enabled = Not Me.CloseButton
        btnSOID.Enabled = Not Me.CloseButton
        btnIS.Enabled = Not Me.CloseButton
        btnDelZero.Enabled = Not Me.CloseButton
        btnPrice.Enabled = Not Me.CloseButton
        btnCFI.Enabled = Not Me.CloseButton
        btnCB.Enabled = IIf(Status = 1, True, False)
        btnDR.Enabled = btnCB.Enabled
        ' Status 1 follows CanEdit, status 2 always enables the button, and any other status
        ' disables it.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        btnConfirm.Enabled = Status = 1
        ' The document number is locked when numbering is automatic or the status is 3. Focus then
        ' falls to the document date instead.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' TransID is passed as the print id, so the direct "Inv" branch runs only when TransID is
        ' "Inv".
        Print(TransID)
    End Sub

    ''' <summary>
    ''' "Inv" prints the single current entry directly. Any other id goes through an AP_DocumentList
    ''' stored under RowID, which is passed to the report as its SessionID and deleted after
    ''' printing.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim Prt As JS_MenuRun
        If _PrintID = "Inv" Then
            Dim _cls As New JS_MenuRun
            With _cls
                .MenuID = _PrintID
                .TransID = TransID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            JS_PrintCZ(_cls)
        Else
            Dim DocList As New AP_DocumentList
            DocList.SessionID = RowID
            ' On tab 1 only the open document is printed. Otherwise, each selected cell in the
            ' DocumentID column adds its row's MRowID. Cells in other columns are ignored, so each
            ' row is added at most once.
            If SuperTabControl1.SelectedTabIndex = 1 Then
                DocList.RowAdd(lblMRowID.Text)
            Else
                With dgvList
                    For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                        If (.Columns.Item(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID")) Then
                            DocList.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                        End If
                    Next
                End With
            End If
            DocList.Save()

            Prt = New JS_MenuRun
            With Prt
                .ModuleID = "SI"
                .MenuID = _PrintID
                .ReportID = TransID
                .SessionID = DocList.SessionID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            JS_PrintCZ(Prt)
            DocList.Del()
        End If
    End Sub

    ''' <summary>
    ''' Builds an item list from the detail grid, with store, location and account left blank and
    ''' quantities at zero. It is stored under the session value, then printed.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _cls As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Rows with a null or empty ItemID are skipped, including the grid's blank rows.
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                _cls.InvAcctID = ""
                _cls.StoreID = ""
                _cls.LocationID = ""
                _cls.ItemID = .Item("ItemID", i).Value
                _cls.ColorID = .Item("ColorID", i).Value
                _cls.ItemSize = .Item("ItemSize", i).Value
                _cls.InvQty = 0
                _cls.VolQty = 0
                _cls.RowAdd()
            Next
        End With
        With _cls
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            ' Del runs before Save, so the item-list save follows a delete under the same session
            ' value, branch and data setting.
            .Del()
            .Save()
            .Print()
        End With
    End Sub

#End Region

#Region "Save Sub"
    ''' <summary>
    ''' Writes every non-deleted row of _dtD to the temporary detail store through
    ''' SI_spSellingItemDetailTmp_Save, tagged with the session value. Returns True even when there
    ''' were no rows to write. On failure it shows the error and returns False.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim sCommand As New SqlCommand
        Dim aCommand As New SqlCommand
        Dim mCNN As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Dim dtCT As DataTable

        Try
            ' Commits the cell being edited so its value reaches _dtD before rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtD.Rows.Count - 1
                ' Deleted rows are skipped, but they still consume an index. With rows at 0
                ' deleted, 1 deleted and 2 kept, the kept row gets iRow 3, so the numbering can
                ' have gaps.
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' SetAdded is only allowed on Unchanged rows, hence the guard. Marking these rows
                ' as Added makes GetChanges pick them up, so every surviving row is resent, not
                ' just edited ones.
                If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                _dtD.Rows(i).Item("iRow") = i + 1
                _dtD.Rows(i).EndEdit()
            Next

            ' The connection is opened explicitly, so the adapter leaves it open during Update.
            ' The Finally block closes it.
            If mCNN.State <> ConnectionState.Open Then mCNN.Open()
            With da
                .InsertCommand = sCommand
                With .InsertCommand
                    .Connection = mCNN
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "SI_spSellingItemDetailTmp_Save"
                    ' Parameters added with a source column take their values from each row's
                    ' column during Update. @SRowID comes from the row's RowID column, not from
                    ' the session field.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                    ' The return-link parameters are fixed for every row: @SIMReturnID is sent as
                    ' a database null and @SIDReturnID as an empty string.
                    .Parameters.AddWithValue("@SIMReturnID", DBNull.Value)
                    .Parameters.AddWithValue("@SIDReturnID", "")
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                    .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                    .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")
                    .Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")
                    .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")
                    .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                    .Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                    .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")
                    .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                    .Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                    .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                    .Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                    .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                    .Parameters.Add("@ComUnit", SqlDbType.Decimal, 20, "ComUnit")
                    .Parameters.Add("@ComBaseAmt", SqlDbType.Decimal, 20, "ComBaseAmt")
                    .Parameters.Add("@ComOrglAmt", SqlDbType.Decimal, 20, "ComOrglAmt")
                    .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                    .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                    .Parameters.Add("@AmtCost", SqlDbType.Decimal, 20, "AmtCost")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 20, "InvAcctID")
                    .Parameters.Add("@CostAcctID", SqlDbType.VarChar, 20, "CostAcctID")
                    .Parameters.Add("@SaleAcctID", SqlDbType.VarChar, 20, "SaleAcctID")
                    .Parameters.Add("@DiscAcctID", SqlDbType.VarChar, 20, "DiscAcctID")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@PRowID", SqlDbType.VarChar, 50, "PRowID")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                ' Added and Modified rows both go through the same procedure. Deleted rows are
                ' filtered out by GetChanges below, so no delete command is needed.
                .UpdateCommand = .InsertCommand
                ' GetChanges returns a copy. Update therefore changes the row states of that copy
                ' only, and _dtD keeps its states. When no row matches, the result is Nothing and
                ' Update is skipped.
                dtCT = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dtCT Is Nothing Then .Update(dtCT)
            End With
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mCNN.Close()
            mCNN.Dispose()
            sCommand.Dispose()
            aCommand.Dispose()
            da.Dispose()
        End Try
    End Function
#End Region

#Region "Functions"

    ''' <summary>
    ''' In status 1 the change dialog opens with the current number in both fields. Only an OK
    ''' result copies the new number back. In any other status the number is regenerated through
    ''' AutoID, and its result is ignored.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If

            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' Adds a blank detail row only when iStatus is 0 and the document is not linked to an IRS
    ''' entry or a sales order, that is, when both link labels are empty.
    ''' </summary>
    Private Sub DataAddRow()
        If nudiStatus.Value > 0 Then Exit Sub
        If lblIRSMRowID.Text.Equals("") = False OrElse lblSOID.Text.Equals("") = False Then Exit Sub
        JS_sDataAddRow(_dtD)
        ' The last row of _dtD is treated as the one just added.
        With _dtD.Rows(_dtD.Rows.Count - 1)
            ' The source-link columns are set to empty strings, which marks the row as entered by
            ' hand.
            .Item("PRowID") = ""

            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            ' Cost, sale and discount accounts and the store default to the selected profile's
            ' AcctID2, AcctID3, AcctID4 and StoreID1 columns.
            .Item("CostAcctID") = cmbProfileID.ColValue("AcctID2")
            .Item("SaleAcctID") = cmbProfileID.ColValue("AcctID3")
            .Item("DiscAcctID") = cmbProfileID.ColValue("AcctID4")
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With
    End Sub

#End Region
End Class
