' Saves, prints and numbers a fixed-asset liquidation voucher, and recalculates its detail
' amounts. A save runs in this order: detail rows go to a staging procedure under a new session
' ID, the document number is generated or checked, duplicates are rejected, and then the header
' procedure runs in a transaction with that same session ID. Status drives the mode: the action
' bar's status event resets which controls are enabled, and Status is passed to the header save.
' Editing an amount cell cascades through unit, base, discount and VAT figures.
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.Dock
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports DevComponents.DotNetBar

Imports System.Data.SqlClient

Partial Public Class FA_frmLiquidation
    Inherits JS_Form

#Region " Save>> "
    ''' <summary>
    ''' Marks every missing AssetID, SaleAcctID, CostAcctID or VATID cell with an error text and
    ''' returns False if any is found. A hidden column is made visible when one of its cells fails,
    ''' so the error can be seen, and the first tab is selected.
    ''' </summary>
    Private Function RequiredCellD() As Boolean
        Dim ReturnValue = True
        With dgvDetail
            .ErrorClear()
            For i As Int32 = 0 To .RowCount - 1
                ' The last row is skipped only when its AssetID is empty, since that is the grid's
                ' blank entry row; a last row that has an asset is checked like any other.
                If (.Item("AssetID", i).Value Is DBNull.Value OrElse .Item("AssetID", i).Value = "") AndAlso i = .RowCount - 1 Then
                Else
                    If (.Item("AssetID", i).Value Is DBNull.Value OrElse .Item("AssetID", i).Value = "") Then
                        .Item("AssetID", i).ErrorText = "Ô này bắt buộc nhập."
                        ReturnValue = False
                    End If
                    If .Item("SaleAcctID", i).Value Is DBNull.Value OrElse .Item("SaleAcctID", i).Value = "" Then
                        .Item("SaleAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("SaleAcctID").Visible = True
                        ReturnValue = False
                    End If
                    If .Item("CostAcctID", i).Value Is DBNull.Value OrElse .Item("CostAcctID", i).Value = "" Then
                        .Item("CostAcctID", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("CostAcctID").Visible = True
                        ReturnValue = False
                    End If
                    If .Item("VATID", i).Value Is DBNull.Value OrElse .Item("VATID", i).Value = "" Then
                        .Item("VATID", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("VATID").Visible = True
                        ReturnValue = False
                    End If
                End If
            Next
        End With
        If Not ReturnValue Then
            SuperTabControl3.SelectedTabIndex = 0
        End If
        Return ReturnValue
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh session ID is made for each save attempt. SaveDetail stages rows under it and
        ' Save passes it as @SessionID, so both calls must use this same value.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail(RowID) Then Exit Sub
        ' AutoID runs after the details are staged, so a failed number generation leaves staged
        ' rows but writes no header.
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' Status is captured before Save and LockEdit run, so the audit entry reflects the mode at
        ' save time: 2 logs "Add", any other value logs "Edit".
        Dim _Status = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub
    ''' <summary>
    ''' Writes the header in a single transaction through one stored procedure call. Returns True
    ''' only after a commit; any exception rolls back, shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim ReturnValue = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim tr As SqlTransaction = Nothing
        Try
            cnn.Open()
            tr = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = tr
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spLiquidation_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DebtDate", cldDebtDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@SalesmanID", cmbSalesmanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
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
                ' The invoice number text is built by JS_fInvNo from the numeric invoice value,
                ' and both the text and the number are sent.
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(nudInvValue.Value))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)
                .Parameters.AddWithValue("@IsST", 0)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@iData", cmbiData.ColValue(0))
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@iStatus", 0)
                ' The Tag holds the automatic-numbering text that AutoID stored; JS_fIsNull turns
                ' a missing Tag into an empty string.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                ' Links this header to the detail rows that SaveDetail staged under the same
                ' session ID.
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tr.Commit()
            ' The binding source's edit is ended only after the commit succeeds.
            bds.EndEdit()
            ReturnValue = True
        Catch ex As Exception
            ' The rollback is wrapped in its own handler because tr is still Nothing if cnn.Open
            ' failed, and a rollback error must not hide the original message.
            Try
                tr.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return ReturnValue
    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reverts uncommitted header edits in the bound table, then reloads the saved detail rows
        ' and locks the form again.
        _dt.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction settings are rebuilt on every status change, so later checks
        ' such as IsAuto and BaseID use fresh values.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
            ' When the voucher currency equals the base currency, the rate is fixed at 1 and
            ' locked. The comparison is case-sensitive, so a code that differs only in case is
            ' treated as foreign.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnFAB.Enabled = Not CloseButton
        ' The ID button is enabled by CanEdit in Status 1, always in Status 2, and never in other
        ' statuses.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        ' These lines only disable the document number: auto-numbered transactions and Status 3
        ' never take a typed ID. Focus then goes to the first field the user can edit.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
    End Sub
#End Region

#Region " Print & View >> "
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' The "Inv" print ID is routed straight to the printer by entry ID. Every other ID first
    ''' builds a document list under the current session, prints from it, then deletes it.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        If _PrintID = "Inv" Then
            Dim rm As New JS_MenuRun
            With rm
                .MenuID = _PrintID
                .TransID = TransID
                .EntryID = lblMRowID.Text
                .CanPrt = CanPrt
            End With
            JS_PrintCZ(rm)
            Exit Sub
        End If
        Dim dl As New AP_DocumentList
        dl.SessionID = RowID
        ' Tab 1 is the single-entry view, so only the open entry is printed there. Otherwise the
        ' list gets one MRowID for each selected cell in the DocumentID column; cells selected in
        ' other columns are ignored.
        If SuperTabControl1.SelectedTabIndex = 1 Then
            dl.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Int32 = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        dl.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                    End If
                Next
            End With
        End If
        dl.Save()

        Dim mr As New JS_MenuRun
        With mr
            .ModuleID = "FA"
            .MenuID = _PrintID
            .ReportID = TransID
            .SessionID = dl.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        JS_PrintCZ(mr)
        dl.Del()

    End Sub
#End Region

#Region " Save Details >> "
    ''' <summary>
    ''' Sends every live detail row to the staging procedure under the given session ID. Returns
    ''' False after showing the error if any row fails.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim ReturnValue = False
        Dim cmd = New SqlCommand
        Dim cmd1 = New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Try
            ' Commits the cell being edited so its value is in _dtD before the rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For I As Int32 = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(I).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are forced to Added so the whole detail set is restaged each
                ' time, not just the edits.
                If _dtD.Rows(I).RowState = DataRowState.Unchanged Then _dtD.Rows(I).SetAdded()
                ' iRow is the row's index in _dtD including deleted rows, so numbering can have
                ' gaps. For example, if row 0 is deleted, rows 1 and 2 keep iRow 1 and 2.
                _dtD.Rows(I)("iRow") = I
                _dtD.Rows(I).EndEdit()
            Next
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            With da
                .InsertCommand = cmd
                With .InsertCommand
                    .Connection = cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "FA_spLiquidationDetailTmp_Save"
                    ' Each parameter is bound by source column name, so the adapter fills it from
                    ' the matching _dtD column for each row; @SessionID alone is a fixed value.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@CardID", SqlDbType.VarChar, 50, "CardID")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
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
                    .Parameters.Add("@FAAmt", SqlDbType.Decimal, 20, "FAAmt")
                    .Parameters.Add("@DepAmt", SqlDbType.Decimal, 20, "DepAmt")
                    .Parameters.Add("@FALife", SqlDbType.Int, 20, "FALife")
                    .Parameters.Add("@DepLife", SqlDbType.Int, 20, "DepLife")
                    .Parameters.Add("@CostAcctID", SqlDbType.VarChar, 20, "CostAcctID")
                    .Parameters.Add("@SaleAcctID", SqlDbType.VarChar, 20, "SaleAcctID")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With
                ' Modified rows go through the same insert procedure, so every row is written the
                ' same way whatever its state.
                .UpdateCommand = .InsertCommand
                ' GetChanges excludes Deleted rows, and no delete command is set, so deleted rows
                ' are simply not staged. Update works on this copy, so the row states in _dtD
                ' itself stay as set above.
                Dim ds As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not ds Is Nothing Then .Update(ds)
            End With
            ReturnValue = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
            cmd1.Dispose()
            da.Dispose()
        End Try
        Return ReturnValue
    End Function
#End Region

#Region " AutoID >> "
    ''' <summary>
    ''' In Status 1 the number is changed through a dialog that starts with the current ID as both
    ''' old and new value, and it is applied only on OK. In any other status a number is generated.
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
    ''' Returns False when the number cannot be accepted. Without auto-numbering it only validates
    ''' the typed ID. Status 3 keeps the existing ID. Otherwise it requires an object and asks
    ''' JS_Automatic for a number from the branch, data set, transaction, object and document date.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim ReturnValue = True
        If Not _Trans.IsAuto Then
            ' JS_fErrorPro returns True when the control fails its check, so True here means the
            ' save must stop.
            If JS_fErrorPro(txtDocumentID, Status, "") Then Return False Else Return True
        End If
        If Status = 3 Then Return True
        If JS_fErrorPro(cmbObjectID, Status, "") Then Return False
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = cmbiData.Text
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID
                ' The Tag keeps the automatic-numbering text so Save can send it as
                ' @AutomaticText. On failure both the number and the Tag are cleared.
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                ReturnValue = False
            End If
        End With
        Return ReturnValue
    End Function
#End Region

#Region " Calc Amt >> "
    ''' <summary>
    ''' Reacts only to the amount column and derives the unit price as amount divided by quantity.
    ''' For example, 1,000 over a quantity of 4 gives 250; a zero quantity sets the unit to 0
    ''' instead of dividing.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Int32)
        With dgvDetail
            Select Case _ColName
                Case "OrglAmtBefDisc"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Changing the quantity or unit recomputes the amount, for example 4 × 250 = 1,000, and
    ''' changing the amount recomputes the unit. Any column then refreshes the base amount through
    ''' the currency rate and continues to the discount step.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Int32)
        With dgvDetail
            Select Case _ColName
                Case "InvQty", "InvUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                Case "OrglAmtBefDisc"
                    UnitCalc("OrglAmtBefDisc", _iRow)
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        End With
        ' Passing "DiscPercent" keeps the stored percent and recomputes the discount amount from
        ' the new pre-discount total.
        DiscCalc("DiscPercent", _iRow)
    End Sub
    ''' <summary>
    ''' Either side of the discount can drive the other, then the base discount is refreshed and VAT
    ''' is recalculated. For example, 1,000 at 5 percent gives a discount of 50, rounded to the
    ''' original-currency decimals. A discount of 50 on 1,000 gives back 5 percent, and a zero total
    ''' forces the percent to 0.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Int32)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100, _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = (.Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value) * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        VATCalc("VATID", _iRow)
    End Sub
#End Region

End Class
