' Saves a cash receipt voucher and handles its action-bar events. A save runs in a fixed order. It
' validates the header, stages the detail grid rows through one stored procedure under a fresh
' session ID, and assigns or checks the document number. It then rejects duplicate numbers and
' writes the header through a second procedure inside a transaction, passing it the same session
' ID. The fields shared across the calls are the session ID in RowID, the form's Status, and the
' currency and numbering setup (_apSetup, _Trans), which is rebuilt on every status change. The
' file also handles undo, number changes, new detail row defaults and VAT recalculation for a grid
' row.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Partial Public Class CB_frmReceiptVoucher
  Inherits Libs.JS_Form

  ''' <summary>
  ''' Checks one detail row against the sub-ledger requirements of its offset accounts. The second
  ''' offset account is added only when BaseAmt2 is nonzero, so a row without a VAT amount is
  ''' checked against OffAcctID1 alone. The rows are saved under RowID before Check runs. Every
  ''' required field that is empty gets an error text in its cell, so all missing cells are flagged
  ''' in one pass rather than stopping at the first.
  ''' </summary>
  Private Function RequiredSub(ByVal _Row As Integer) As Boolean
    Dim cls As ALL.AP_RequireSubAcct
    RequiredSub = True
    cls = New ALL.AP_RequireSubAcct

    With dgvDetail
      cls.SessionID = RowID
      cls.RowAdd(Funs.JS_fIsNull(.Item("OffAcctID1", _Row).Value, ""))
      If .Item("BaseAmt2", _Row).Value <> 0 Then
        cls.RowAdd(Funs.JS_fIsNull(.Item("OffAcctID2", _Row).Value, ""))
      End If

      cls.Save()
      cls.Check()

      If cls.IsJob Then
        ' A cell counts as empty when it is DBNull or an empty string. The same test is repeated
        ' for each sub-code below.
        If .Item("JobID", _Row).Value Is DBNull.Value OrElse .Item("JobID", _Row).Value = "" Then
          .Item("JobID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
      If cls.IsCost Then
        If .Item("CostID", _Row).Value Is DBNull.Value OrElse .Item("CostID", _Row).Value = "" Then
          .Item("CostID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
      If cls.IsACode1 Then
        If .Item("ACode1ID", _Row).Value Is DBNull.Value OrElse .Item("ACode1ID", _Row).Value = "" Then
          .Item("ACode1ID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
      If cls.IsACode2 Then
        If .Item("ACode2ID", _Row).Value Is DBNull.Value OrElse .Item("ACode2ID", _Row).Value = "" Then
          .Item("ACode2ID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
      If cls.IsACode3 Then
        If .Item("ACode3ID", _Row).Value Is DBNull.Value OrElse .Item("ACode3ID", _Row).Value = "" Then
          .Item("ACode3ID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
      If cls.IsACode4 Then
        If .Item("ACode4ID", _Row).Value Is DBNull.Value OrElse .Item("ACode4ID", _Row).Value = "" Then
          .Item("ACode4ID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
      If cls.IsACode5 Then
        If .Item("ACode5ID", _Row).Value Is DBNull.Value OrElse .Item("ACode5ID", _Row).Value = "" Then
          .Item("ACode5ID", _Row).ErrorText = "Ô này bắt buộc nhập."
          RequiredSub = False
        End If
      End If
    End With
  End Function

  ''' <summary>
  ''' Save pipeline: header checks, then detail staging, then numbering, then the duplicate check,
  ''' then the header write. Any failing step exits without running the later steps.
  ''' </summary>
  Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
    Dim lngAction As Byte

    _IsCalculating = False

    ' A new session ID is made for each click. SaveDetail stages the rows under it, and Save
    ' passes it as @SessionID, which links the header call to this click's detail rows.
    RowID = Funs.JS_NewID()

    If Not BefSave() Then Exit Sub

    If Not SaveDetail(RowID) Then Exit Sub

    ' Numbering runs after the details are staged. In add mode with auto-numbering, each click can
    ' generate a new number.
    If Not AutoID() Then Exit Sub

    'Kiểm tra trùng mã.
    If Funs.JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
      Common.AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
      txtDocumentID.Focus()
      Exit Sub
    End If

    ' Status is read before Save and LockEdit run, so the audit entry records Add or Edit from the
    ' mode the user saved in.
    lngAction = Status
    If Save() Then
      ' The detail rows are reloaded from the database after the save, because SaveDetail sent a
      ' copy of the changes and never accepted them in _detailTable.
      LoadDetail(lblMRowID.Text)
      LockEdit()
      Subs.JS_sAuditLog(MenuID, IIf(lngAction = JS_eStatus.AddNew, "Add", "Edit"), txtDocumentID.Text, nudBaseAmt.Value)
    End If
  End Sub

  ''' <summary>
  ''' Writes the voucher header with a single stored procedure call inside a transaction. Returns
  ''' True only after the commit succeeds. On any exception it rolls back, shows the message and
  ''' returns False.
  ''' </summary>
  Private Function Save() As Boolean
    Dim bRes As Boolean
    Dim sqlTrans As SqlTransaction
    Dim sqlComm As New SqlCommand()
    Dim sqlConn As New SqlConnection(Common.AP_Code.CNN)


    Try
      sqlConn.Open()
      sqlTrans = sqlConn.BeginTransaction("A")
      With sqlComm
        .Connection = sqlConn
        ' A CommandTimeout of 0 lets the procedure run with no time limit.
        .CommandTimeout = 0
        .Transaction = sqlTrans
        .Parameters.Clear()
        .CommandType = CommandType.StoredProcedure

        '----------- SaveData2Table ---------------
        .CommandText = "CB_spPRVoucher_Save"
        .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
        .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
        .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
        .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
        .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
        .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
        .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
        .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
        .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
        .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
        .Parameters.AddWithValue("@TransID", TransID)

        .Parameters.AddWithValue("@CashAcctID", cmbCashAcctID.Text)
        .Parameters.AddWithValue("@PRTypeID", cmbPRTypeID.Text)
        .Parameters.AddWithValue("@Payer", txtPayer.Text)
        .Parameters.AddWithValue("@OrglAmt", nudOrglAmt.Value)
        .Parameters.AddWithValue("@BaseAmt", nudBaseAmt.Value)
        .Parameters.AddWithValue("@VoucherCount", txtVoucherCount.Text)
        .Parameters.AddWithValue("@VoucherNumber", txtVoucherNumber.Text)
        .Parameters.AddWithValue("@BankVoucher", txtBankVoucher.Text)

        .Parameters.AddWithValue("@ShiftID", cmbShiftID.Text)

        .Parameters.AddWithValue("@iData", nudiData.Value)
        .Parameters.AddWithValue("@iApp", nudiApp.Value)
        .Parameters.AddWithValue("@iStatus", nudiStatus.Value)

        ' The Tag holds the AutomaticText that AutoID stored when it generated the number. It is
        ' empty for manual numbers.
        .Parameters.AddWithValue("@AutomaticText", Funs.JS_fIsNull(txtDocumentID.Tag, ""))
        .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
        ' @iSave carries the form status, so the same procedure serves both add and edit.
        .Parameters.AddWithValue("@iSave", Status)
        .Parameters.AddWithValue("@SessionID", RowID)

        .ExecuteNonQuery()

      End With

      sqlTrans.Commit()
      ' The bindings are ended only after the commit, so a failed save leaves the edit open on the
      ' form.
      Bindings.EndEdit()
      bRes = True
    Catch ex As Exception
      ' The rollback is wrapped in its own Try, so a second failure cannot hide the original error
      ' message shown below.
      Try
        sqlTrans.Rollback()
      Catch ex2 As Exception
      End Try
      Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      sqlConn.Close()
      sqlConn.Dispose()
      sqlComm.Dispose()
    End Try
    Save = bRes
  End Function

  ''' <summary>
  ''' Undo discards the uncommitted header edits, relocks the form and reloads the detail rows from
  ''' the database.
  ''' </summary>
  Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
    _masterTable.RejectChanges()
    LockEdit()
    LoadDetail(lblMRowID.Text)
  End Sub

  ''' <summary>
  ''' Rebuilds the setup and transaction objects each time the status changes, so currency and
  ''' numbering rules reflect the current settings.
  ''' </summary>
  Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
    _apSetup = New Libs.JS_APSetup
    _Trans = New Libs.JS_Trans(TransID)
    _Entry.ActionStatus = Status

    If Status > JS_eStatus.View Then
      SuperTabControl1.SelectedTabIndex = 1
      ' When the voucher currency is the base currency, the rate is forced to 1 and locked. For
      ' example, base currency header rows always have OrglAmt equal to BaseAmt.
      If String.Compare(cmbOrglID.Text, _apSetup.BaseID) = 0 Then
        nudOrglRate.Value = 1
        nudOrglRate.Enabled = False
      Else
        nudOrglRate.Enabled = True
      End If
    End If
    dgvList.Enabled = Me.CloseButton
    dgvDetail.AllowUserToAddRows = False
    VatGrid.AllowUserToAddRows = False

    btnDPR.Enabled = Not Me.CloseButton
    btnBC.Enabled = Not Me.CloseButton
    btnDebt.Enabled = Not Me.CloseButton
    ' btnID follows CanEdit in View, is always on in AddNew, and is off in any other status.
    btnID.Enabled = IIf(Status = JS_eStatus.View, CanEdit, IIf(Status = JS_eStatus.AddNew, True, False))

    ' The document number is not typed by hand when numbering is automatic, and it cannot be
    ' edited on an existing voucher.
    If _Trans.IsAuto Then txtDocumentID.Enabled = False
    If Status = JS_eStatus.Edit Then txtDocumentID.Enabled = False
  End Sub

  Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
    Print(TransID)
  End Sub

  ''' <summary>
  ''' Stages every non-deleted detail row to a temporary store through one stored procedure, tagged
  ''' with _SessionID. Returns False after showing the error if any step throws.
  ''' </summary>
  Private Function SaveDetail(ByVal _SessionID As String) As Boolean
    Dim bRes As Boolean
    Dim sqlIns As New SqlCommand()
    Dim sqlUpd As New SqlCommand()
    Dim sqlConn As New SqlConnection(Common.AP_Code.CNN)
    Dim sqlDat As New SqlDataAdapter
    Dim i As Integer

    Try
      ' The cell being edited is committed first, so its value is included in the rows that are
      ' sent.
      dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

      For i = 0 To _detailTable.Rows.Count - 1
        If _detailTable.Rows(i).RowState = DataRowState.Deleted Then
          Continue For
        Else
          ' Unchanged rows are marked Added, so they are sent as well. The procedure therefore
          ' receives the full set of live rows, not just the edits.
          If _detailTable.Rows(i).RowState = DataRowState.Unchanged Then _detailTable.Rows(i).SetAdded()
          ' iRow uses the table index, and deleted rows keep their slots. For example, if row 0 is
          ' deleted, the next row is numbered 2, not 1.
          _detailTable.Rows(i)("iRow") = i + 1
          _detailTable.Rows(i).EndEdit()
        End If
      Next

      If sqlConn.State <> ConnectionState.Open Then sqlConn.Open()

      With sqlDat

        '********** Insert Command **********
        .InsertCommand = sqlIns
        With .InsertCommand
          .Connection = sqlConn
          .CommandTimeout = 0
          .CommandType = CommandType.StoredProcedure
          .Parameters.Clear()
          .CommandText = "CB_spPRVoucherDetailTmp_Save"
          .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
          .Parameters.Add("@DPRMRowID", SqlDbType.VarChar, 50, "DPRMRowID")
          .Parameters.Add("@DPRDRowID", SqlDbType.VarChar, 50, "DPRDRowID")
          .Parameters.Add("@OffAcctID1", SqlDbType.VarChar, 30, "OffAcctID1")
          .Parameters.Add("@ObjectID", SqlDbType.VarChar, 30, "ObjectID")
          .Parameters.Add("@DebtID", SqlDbType.VarChar, 50, "DebtID")
          .Parameters.Add("@OrglID", SqlDbType.VarChar, 30, "OrglID")
          .Parameters.Add("@OrglRate", SqlDbType.Decimal, 30, "OrglRate")
          .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
          .Parameters.Add("@OffAcctID2", SqlDbType.VarChar, 20, "OffAcctID2")
          .Parameters.Add("@OrglAmt1", SqlDbType.Decimal, 20, "OrglAmt1")
          .Parameters.Add("@BaseAmt1", SqlDbType.Decimal, 20, "BaseAmt1")
          .Parameters.Add("@OrglAmt2", SqlDbType.Decimal, 20, "OrglAmt2")
          .Parameters.Add("@BaseAmt2", SqlDbType.Decimal, 20, "BaseAmt2")
          .Parameters.Add("@OrglAmt", SqlDbType.Decimal, 20, "OrglAmt")
          .Parameters.Add("@BaseAmt", SqlDbType.Decimal, 20, "BaseAmt")
          .Parameters.Add("@JobID", SqlDbType.VarChar, 20, "JobID")
          .Parameters.Add("@CostID", SqlDbType.VarChar, 20, "CostID")
          .Parameters.Add("@ACode1ID", SqlDbType.VarChar, 20, "ACode1ID")
          .Parameters.Add("@ACode2ID", SqlDbType.VarChar, 20, "ACode2ID")
          .Parameters.Add("@ACode3ID", SqlDbType.VarChar, 20, "ACode3ID")
          .Parameters.Add("@ACode4ID", SqlDbType.VarChar, 20, "ACode4ID")
          .Parameters.Add("@ACode5ID", SqlDbType.VarChar, 20, "ACode5ID")
          .Parameters.Add("@InvForm", SqlDbType.NVarChar, 50, "InvForm")
          .Parameters.Add("@InvCode", SqlDbType.NVarChar, 50, "InvCode")
          .Parameters.Add("@InvSeri", SqlDbType.NVarChar, 50, "InvSeri")
          .Parameters.Add("@InvNo", SqlDbType.NVarChar, 250, "InvNo")
          .Parameters.Add("@InvDate", SqlDbType.DateTime, 250, "InvDate")
          .Parameters.Add("@InvName", SqlDbType.NVarChar, 250, "InvName")
          .Parameters.Add("@InvAddress", SqlDbType.NVarChar, 250, "InvAddress")
          .Parameters.Add("@TaxCode", SqlDbType.NVarChar, 250, "TaxCode")
          .Parameters.Add("@InvRemarks", SqlDbType.NVarChar, 250, "InvRemarks")
          .Parameters.Add("@InvMode", SqlDbType.NVarChar, 250, "InvMode")
          .Parameters.Add("@IsImpInv", SqlDbType.Bit, 250, "IsImpInv")
          .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
          .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

          ' @SessionID has a fixed value rather than a source column, so every row is sent with
          ' the same session.
          .Parameters.AddWithValue("@SessionID", _SessionID)
        End With

        '********** Update Command **********
        .UpdateCommand = .InsertCommand

        Dim dtChg As DataTable
        dtChg = _detailTable.GetChanges(DataRowState.Added Or DataRowState.Modified)
        ' GetChanges returns Nothing when there is nothing to send, so Update is skipped.
        If Not dtChg Is Nothing Then
          .Update(dtChg)
        End If

        bRes = True
      End With
    Catch ex As Exception
      Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
    Finally
      sqlConn.Close()
      sqlConn.Dispose()
      sqlDat.Dispose()
      sqlIns.Dispose()
      sqlUpd.Dispose()
    End Try
    SaveDetail = bRes
  End Function

  ''' <summary>
  ''' In View, opens the number-change dialog with the current number as both the old and new value,
  ''' and applies the new value only on OK. In other statuses it runs AutoID again to generate a
  ''' number.
  ''' </summary>
  Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
    If Status = JS_eStatus.View Then
      With New ALL.JS_frmEntryIDChange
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
      Call AutoID()
    End If
  End Sub

  ''' <summary>
  ''' Appends a detail row that starts with the part of the header amount not yet covered by the
  ''' details. For example, with a header of 1,000 and details summing to 700, the new row starts at
  ''' 300. If the details already total 1,200, it starts at 0, because negative amounts are clamped.
  ''' </summary>
  Private Sub DataAddRow()
    Dim VatAmt As Decimal

    Subs.JS_sDataAddRow(_detailTable)
    VatAmt = nudBaseAmt.Value - dgvDetail.SummaryGet("BaseAmt")
    If VatAmt < 0 Then VatAmt = 0

    With _detailTable.Rows(_detailTable.Rows.Count - 1)
      .Item("DPRMRowID") = ""
      .Item("DPRDRowID") = ""
      .Item("DebtID") = ""
      .Item("ObjectID") = cmbObjectID.Text

      ' The row uses the base currency at rate 1, so its original and base amounts are equal.
      .Item("OrglID") = _apSetup.BaseID
      .Item("OrglRate") = 1
      .Item("OrglAmt1") = VatAmt
      .Item("BaseAmt1") = VatAmt
      .Item("OrglAmt") = VatAmt
      .Item("BaseAmt") = VatAmt

      ' The job, cost and analysis codes default to the values of the selected profile.
      .Item("JobID") = cmbProfileID.ColValue("JobID")
      .Item("CostID") = cmbProfileID.ColValue("CostID")
      .Item("ACode1ID") = cmbProfileID.ColValue("ACode1ID")
      .Item("ACode2ID") = cmbProfileID.ColValue("ACode2ID")
      .Item("ACode3ID") = cmbProfileID.ColValue("ACode3ID")
      .Item("ACode4ID") = cmbProfileID.ColValue("ACode4ID")
      .Item("ACode5ID") = cmbProfileID.ColValue("ACode5ID")

      ' The invoice name, address, tax code and form default to the values of the selected object.
      .Item("InvName") = cmbObjectID.ColValue("ObjectName")
      .Item("InvAddress") = cmbObjectID.ColValue("Address")
      .Item("TaxCode") = cmbObjectID.ColValue("TaxCode")
      .Item("InvForm") = cmbObjectID.ColValue("InvForm")
      .Item("InvCode") = cmbObjectID.ColValue("InvCode")
      .Item("InvSeri") = cmbObjectID.ColValue("InvSeri")

    End With
  End Sub

  ''' <summary>
  ''' Returns False when the number is missing or invalid. With manual numbering, that is when
  ''' JS_fErrorPro reports an error on the field.
  ''' </summary>
  Private Function AutoID() As Boolean
    AutoID = True
    If Not _Trans.IsAuto Then
      If Funs.JS_fErrorPro(txtDocumentID, Status, "") Then Return False
    Else
      ' In edit status the saved number is kept: no number is generated, and the function returns True.
      If Status = JS_eStatus.Edit Then Exit Function
      Dim cls As New Libs.JS_Automatic
      With cls
        .BranchID = cmbBranchID.Text
        .iData = nudiData.Value
        .TransID = TransID
        .ObjectID = cmbObjectID.Text
        .AccountID = cmbCashAcctID.Text
        .TransDate = cldDocumentDate.Value
        ' On success, the generated number and its AutomaticText are both kept, and Save later
        ' sends the text as @AutomaticText. On failure, both are cleared, so no stale number can
        ' be saved.
        If .CreateID() Then
          txtDocumentID.Text = .DocumentID
          txtDocumentID.Tag = .AutomaticText
        Else
          txtDocumentID.Text = ""
          txtDocumentID.Tag = ""
          AutoID = False
        End If
      End With
    End If
  End Function

  ''' <summary>
  ''' Reacts only to a change in the VATID column. It computes VAT on the row's BaseAmt1 in base
  ''' currency, writes the result to BaseAmt2, and lets Amt2Calc update the amounts that depend on
  ''' it.
  ''' </summary>
  Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
    With dgvDetail
      Select Case _ColName
        Case "VATID"
          Dim cls As New Libs.JS_VATCalc
          cls.VATID = Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
          cls.AmtCalcVAT = .Item("BaseAmt1", _iRow).Value
          cls.IsOrgl = False
          cls.Calc()
          .Item("BaseAmt2", _iRow).Value = cls.AmtVAT
          Call Amt2Calc("BaseAmt2", _iRow)
      End Select
    End With
  End Sub

End Class
