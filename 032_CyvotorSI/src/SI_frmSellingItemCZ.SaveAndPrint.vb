' Saves and prints one selling-item document from this form. Save sends the header controls to one
' stored procedure inside a transaction. SaveDetail sends the detail rows of _dtD to a separate
' procedure. Both pass the same RowID as @SessionID, so the header call and the detail rows share
' that key. The StatusChanged handler sets which controls are usable for the current Status, and
' btnID and AutoID depend on that same Status. Print and btnIVB both fill a list under RowID,
' print it, and work with that list around the print call.
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.JS_Entry
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports Cyvotor.CZ.MenuCZ
Imports Cyvotor.ALL
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Partial Public Class SI_frmSellingItemCZ
    Inherits JS_Form

#Region " Private Function & Sub "
    ''' <summary>
    ''' Returns True only when the procedure runs and the transaction commits. On any exception it
    ''' rolls back, shows the message and returns False; the connection and command are disposed in
    ''' every case.
    ''' </summary>
    Private Function Save() As Boolean
        Dim _bRet As Boolean = False
        Dim _cmd As SqlCommand = New SqlCommand
        Dim _cnn As SqlConnection = New SqlConnection(AP_Code.CNN)
        Dim _tnsAction As SqlTransaction = Nothing
        Try
            _cnn.Open()
            _tnsAction = _cnn.BeginTransaction("A")
            With _cmd
                .Connection = _cnn
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = _tnsAction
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
                ' The IRSMRowID value is always an empty string here, and IsBill and IsST below
                ' are fixed at 1 and 0.
                .Parameters.AddWithValue("@IRSMRowID", "")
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
                .Parameters.AddWithValue("@IsBill", 1)
                .Parameters.AddWithValue("@IsST", 0)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsVATCost", chkIsVATCost.Checked)
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked)
                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                ' AutoID sets the Tag to the generated automatic text, or to an empty string when
                ' creation fails; for manually numbered documents the Tag may never be set.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' Status is passed as @iSave, so the same procedure call serves every action mode;
                ' btnID_Click and AutoID both branch on its values 1, 2 and 3.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            ' The binding source's pending edit is ended only after the commit succeeds, so a
            ' failed save leaves the edit open.
            _tnsAction.Commit()
            bds.EndEdit()
            _bRet = True
        Catch ex As Exception
            ' The rollback has its own Try because _tnsAction is still Nothing if Open or
            ' BeginTransaction threw. Swallowing that second error keeps the original message as
            ' the one shown.
            Try
                _tnsAction.Rollback()
            Catch exx As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try
        Return _bRet
    End Function
    ''' <summary>
    ''' Undo discards uncommitted changes in _dt, locks the editors, then reloads the detail rows
    ''' for the current master row.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' _Trans is rebuilt from TransID on every status change, so the IsAuto check further down uses
    ''' the current transaction type.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        ' For Status 2 or 3 the setups are reloaded and the second tab is selected. When the
        ' currency equals the base ID the rate is forced to 1 and locked; otherwise it can be
        ' edited.
        If Status > 1 Then
            _AP = New JS_APSetup
            _SI = New JS_SISetup
            sptList.SelectedTabIndex = 1
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        ' The list grid follows CloseButton, while the SO, zero-delete and price buttons take the
        ' opposite state.
        dgvList.Enabled = CloseButton
        dgvItem.AllowUserToAddRows = False
        dgvItem.EnterMode = JS_Grid.EnterModeValue.MoveDown
        dgvAcct.AllowUserToAddRows = False

        btnSOID.Enabled = Not CloseButton
        btnDelZero.Enabled = Not CloseButton
        btnPrice.Enabled = Not CloseButton
        btnCB.Enabled = IIf(Status = 1, True, False)
        btnDR.Enabled = btnCB.Enabled
        ' btnID: with Status 1 it depends on CanEdit, with Status 2 it is always on, and otherwise
        ' it is off. This matches btnID_Click, which opens the ID-change dialog at Status 1 and
        ' calls AutoID otherwise.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        btnConfirm.Enabled = Status = 1

        ' The document ID box is disabled for auto-numbered transactions and at Status 3, and
        ' nothing in this handler re-enables it. Focus falls back to the date when the box is
        ' disabled.
        If _Trans.IsAuto Then
            txtDocumentID.Enabled = False
        End If
        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
        End If
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(MenuID)
    End Sub
    ''' <summary>
    ''' "Inv" prints the current entry directly. Any other ID first stores the chosen document row
    ''' IDs in an AP_DocumentList keyed by RowID, prints with that SessionID, then deletes the list.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        If _PrintID = "Inv" Then
            Dim _JSRun As New JS_MenuRun
            With _JSRun
                .MenuID = _PrintID
                .TransID = TransID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            JS_PrintCZ(_JSRun)
        Else
            Dim _PList As New AP_DocumentList
            _PList.SessionID = RowID
            ' On the second tab only the open entry is printed. Otherwise each selected cell in
            ' the DocumentID column adds its row's MRowID. For example, selecting DocumentID on
            ' rows 2 and 5 adds two IDs, while cells in other columns add nothing.
            If sptList.SelectedTabIndex = 1 Then
                _PList.RowAdd(lblMRowID.Text)
            Else
                With dgvList
                    For i As Integer = 0 To .SelectedCells.Count - 1
                        If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                            _PList.RowAdd(dgvList.Item("MRowID", .SelectedCells.Item(i).RowIndex).Value)
                        End If
                    Next
                End With
            End If
            _PList.Save()
            Dim _JSRun As New JS_MenuRun
            With _JSRun
                .ModuleID = "SI"
                .MenuID = _PrintID
                .ReportID = TransID
                .SessionID = _PList.SessionID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            JS_PrintCZ(_JSRun)
            ' Del runs only after JS_PrintCZ returns; if printing throws, the saved list rows are
            ' not deleted here.
            _PList.Del()
        End If
    End Sub
    ''' <summary>
    ''' Each grid row with a non-empty ItemID adds an entry with that item, colour and size, blank
    ''' account, store and location, and zero quantities. The list is then tagged with RowID, branch
    ''' and iData before Del, Save and Print are called in that order.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvItem.RowCount <= 0 Then Exit Sub
        Dim _SIIVB As New AP_ItemList
        With dgvItem
            For i As Integer = 0 To .RowCount - 1
                ' Rows whose ItemID is Nothing or empty are skipped, so blank grid rows never
                ' reach the list.
                If JS_fIsNull(dgvItem.Item("ItemID", i).Value, "").Equals("") Then Continue For
                _SIIVB.InvAcctID = ""
                _SIIVB.StoreID = ""
                _SIIVB.LocationID = ""
                _SIIVB.ItemID = dgvItem.Item("ItemID", i).Value
                _SIIVB.ColorID = dgvItem.Item("ColorID", i).Value
                _SIIVB.ItemSize = dgvItem.Item("ItemSize", i).Value
                _SIIVB.InvQty = 0
                _SIIVB.VolQty = 0
                _SIIVB.RowAdd()
            Next
        End With
        With _SIIVB
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .Del()
            .Save()
            .Print()
        End With
    End Sub
#End Region

#Region " Line Private Function & Sub "
    ''' <summary>
    ''' Every non-deleted row of _dtD is sent to the temp-detail procedure, and one command serves
    ''' both inserts and updates. The function returns False only if an exception is caught, and
    ''' there is no transaction, so rows sent before a failure stay sent.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim _bRet As Boolean = False
        Dim _cnn As SqlConnection, _da As SqlDataAdapter
        Dim _cmdIns As SqlCommand, _cmdUpd As SqlCommand
        _cmdIns = New SqlCommand
        _cmdUpd = New SqlCommand
        _cnn = New SqlConnection(AP_Code.CNN)
        _da = New SqlDataAdapter()

        Try
            ' Committing the grid edit first pushes a cell still being typed into _dtD before the
            ' rows are read.
            dgvItem.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD(i).RowState = DataRowState.Deleted Then
                    Continue For
                ElseIf _dtD(i).RowState = DataRowState.Unchanged Then
                    ' Unchanged rows are marked Added so that GetChanges includes them. Modified
                    ' rows keep their state but go to the same command through UpdateCommand, and
                    ' deleted rows are skipped and never sent.
                    _dtD(i).SetAdded()
                End If
                ' iRow is the row's index in _dtD plus one, counting deleted rows. For example, if
                ' row 0 is deleted and rows 1 and 2 remain, they are sent with iRow 2 and 3.
                _dtD(i)("iRow") = i + 1
                _dtD(i).EndEdit()
            Next
            If _cnn.State <> ConnectionState.Open Then _cnn.Open()
            _da.InsertCommand = _cmdIns
            With _da.InsertCommand
                .Connection = _cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "SI_spSellingItemDetailTmp_Save"
                ' Parameters added with a source column take their value from that column of each
                ' row as the adapter processes it. The AddWithValue parameters keep one fixed
                ' value for every row.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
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
            ' Insert and update share one command object, so a row is sent the same way whichever
            ' state it has.
            _da.UpdateCommand = _da.InsertCommand
            ' GetChanges returns a copy, or Nothing when no rows qualify. The adapter updates the
            ' copy, so the row states in _dtD are left as set above.
            Dim _dtChange As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _dtChange IsNot Nothing Then
                _da.Update(_dtChange)
            End If
            _bRet = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
        End Try

        Return _bRet
    End Function
    ''' <summary>
    ''' At Status 1 the dialog starts with the current ID in both fields and writes back only on OK.
    ''' Other statuses regenerate the ID through AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            Dim _ID As New JS_frmEntryIDChange
            With _ID
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            AutoID()
        End If
    End Sub
    ''' <summary>
    ''' No row is added once nudiStatus is above zero or while an SO is linked in lblSOID.
    ''' </summary>
    Private Sub DataAddRow()
        If nudiStatus.Value > 0 Then
            Return
        End If
        If Not lblSOID.Text.Equals("") Then
            Return
        End If
        JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)
            ' A new row is its own parent through PRowID and has no SO link. Its cost, sale and
            ' discount accounts and its store come from the AcctID2, AcctID3, AcctID4 and StoreID1
            ' columns of the selected profile.
            .Item("PRowID") = .Item("RowID")
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("CostAcctID") = cmbProfileID.ColValue("AcctID2")
            .Item("SaleAcctID") = cmbProfileID.ColValue("AcctID3")
            .Item("DiscAcctID") = cmbProfileID.ColValue("AcctID4")
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With
    End Sub
    ''' <summary>
    ''' For manual numbering, only the check of the typed ID decides the result: False when
    ''' JS_fErrorPro returns True. At Status 3 the existing ID is kept. Otherwise the customer is
    ''' checked the same way, and JS_Automatic builds the ID from branch, iData, transaction,
    ''' customer and document date.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _bRet As Boolean = True
        If Not _Trans.IsAuto Then
            If JS_fErrorPro(txtDocumentID, Status, "") Then Return False
            Return True
        End If
        If Status = 3 Then Return True
        If JS_fErrorPro(cmbCusObjectID, Status, "") Then Return False
        Dim _Auto As New JS_Automatic
        With _Auto
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .TransID = TransID
            .ObjectID = cmbCusObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                _bRet = False
            End If
        End With
        Return _bRet
    End Function
#End Region

End Class
