' Saves a receipt request as a header and detail lines, and runs the form's undo, print, numbering
' and detail-amount handlers. A save click first sets a new RowID. BefSave then checks the lines
' and the stamp, and SaveDetail sends every kept detail row to CB_spPRRequestDetailTmp_Save under
' that RowID as session. AutoID then sets the document number, the number is checked for
' duplicates, and Save runs CB_spPRRequest_Save in a transaction with the same RowID as
' @SessionID. The order matters: detail rows go out before the header call that shares their
' session id, and each step exits the save on failure.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Partial Public Class CB_frmReceiptRequest
    Inherits Libs.JS_Form

    '--- 2. Add Paras for the Form ------

    '----------------------------------------------
    '--- 1.2. Trigger Befsave and Save  ----------
    Private Function BefSave() As Boolean
        '1. init
        dgvDetail.GridBottom.ErrorClear()
        Dim iStamp As String

        '2. Detail
        If BefDetail() = False Then Exit Function

        '2.1 Check Detail table
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết chứng từ.", "Thông báo lỗi ...")
            Return False
        End If
        If RequiredCell() = False Then Return False
        'Check if Amt = Sum(DetailAmt)
        dgvDetail.GridBottom.ErrorClear()
        dgvDetail.Summary()
        ' Summary recomputes the grid totals first, so SummaryGet reads current values. For
        ' example, a header of 1,000 with lines of 600 and 300 gives a total of 900, so the error
        ' is set on nudBaseAmt and copied to the BaseAmt total cell under the grid.
        If dgvDetail.SummaryGet("BaseAmt") <> nudBaseAmt.Value Then
            AP_Err.SetError(nudBaseAmt, "Tổng số tiền chi tiết hạch toán phải bằng số tiền phiếu chi")
            dgvDetail.GridBottom.Item("BaseAmt", 0).ErrorText = AP_Err.GetError(nudBaseAmt)
            Return False
        End If

        '2.2 Check Stamp
        If Status = JS_eStatus.Edit Then
            ' In Edit mode the stamp that _Stamp returns for this record is compared with the one
            ' held in lblStampID. Any difference blocks the save, so the user must restore the
            ' record and redo the edit rather than overwrite the other change.
            _Stamp.MRowID = lblMRowID.Text
            iStamp = _Stamp.StampGet
            If iStamp.Equals(lblStampID.Text) = False Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                           "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If .Item("BaseAmt", i).Value = 0 AndAlso i = .RowCount - 1 Then
                End If
            Next
        End With

        If RequiredCell = False Then SuperTabControl3.SelectedTabIndex = 0
    End Function
    ''' <summary>
    ''' Each step exits on failure, so the audit log is written only after a fully successful save.
    ''' Detail rows may already have been sent when a later step such as numbering or the duplicate
    ''' check stops the save.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        '1. init
        RowID = JS_NewID()

        ' Status is copied before saving so the audit entry can still tell whether the save
        ' started from AddNew.
        Dim ilocStatus As Byte = Status
        '2. Check Form
        If BefSave() = False Then Exit Sub

        '6. Detail
        If SaveDetail() = False Then Exit Sub

        '7. Automatic ID
        If AutoID() = False Then Exit Sub

        '8. Check Unique
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) = True Then
            ' A True result means the number is already used under this TransID, excluding this
            ' record's own MRowID. The error is attached to the number field and the header is not
            ' saved.
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        '9. Save and Notification
        If Save() = True Then
            ' The audit entry is "Add" when the save began in AddNew and "Edit" otherwise, and
            ' records the document number and header amount.
            JS_sAuditLog(MenuID, IIf(ilocStatus = JS_eStatus.AddNew, "Add", "Edit"), txtDocumentID.Text, nudBaseAmt.Value)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after commit. The return value is set before the reload, so a failing
    ''' LoadDetail or LockEdit still reaches the Catch, which shows the message.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand

        Dim TRANS As SqlClient.SqlTransaction
        Try
            CNN.Open()
            TRANS = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = TRANS

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_spPRRequest_Save"

                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@RequestDate", cldRequestDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)

                .Parameters.AddWithValue("@PRTypeID", cmbPRTypeID.Text)
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@OrglAmt", nudOrglAmt.Value)
                .Parameters.AddWithValue("@BaseAmt", nudBaseAmt.Value)
                .Parameters.AddWithValue("@VoucherNumber", txtVoucherNumber.Text)

                ' ColValue(0) sends the first column of the selected approval and status rows, not
                ' the displayed text.
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                ' The Tag holds the automatic-numbering text that AutoID stored; an empty string
                ' is sent when the Tag is Nothing.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' Status tells the procedure whether this is a new or edited record, and RowID
                ' ties the call to the detail rows SaveDetail sent under the same session.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()

            End With
            TRANS.Commit()

            ' Grid and control edits are ended, details are reloaded from the saved record, and
            ' the form is locked only after the commit succeeds.
            Bindings.EndEdit()
            Save = True
            '3. DetailLoad
            LoadDetail(lblMRowID.Text)
            LockEdit()

        Catch ex As Exception
            Try
                ' The rollback has its own Try so that a rollback failure cannot replace the
                ' original error shown below.
                TRANS.Rollback()
            Catch exp As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the save succeeded or not.
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try

    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo drops pending changes in the header table, reloads the details for the current
        ' MRowID and locks the form again.
        _dataTable.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub
    '----------- Set Status for this Form ------------------------------
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction settings are rebuilt on every status change, so base currency
        ' and auto-numbering reflect current configuration.
        _apSetup = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        ' Statuses above View are the editing ones. When the header currency equals the base
        ' currency, the rate is forced to 1 and locked.
        If Status > JS_eStatus.View Then
            SuperTabControl1.SelectedTabIndex = 1
            If cmbOrglID.Text.Equals(_apSetup.BaseID) = True Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If

        '2. Control Label Status and Buttons (Ctrl+1; Ctrl+2; Ctrl+3; Ctrl+5
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvVAT.AllowUserToAddRows = False
        btnDebt.Enabled = Not CloseButton

        ' The number button is enabled in View only if the user can edit, in AddNew always, and in
        ' any other status never.
        btnID.Enabled = IIf(Status = JS_eStatus.View, CanEdit, _
          IIf(Status = JS_eStatus.AddNew, True, False))

        ' The number cannot be typed when it is generated automatically or when an existing record
        ' is being edited.
        If _Trans.IsAuto = True Then txtDocumentID.Enabled = False
        If Status = JS_eStatus.Edit Then txtDocumentID.Enabled = False

    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim frm As New JS_MenuRun
        With frm
            .ReportID = MenuID
            .ModuleID = "CB"
            .SQL = "SELECT * FROM CB_tblPRRequest"
            .CanPrt = CanPrt
            .MenuID = TransID : .SessionID = JS_NewID()
        End With
        ' The request on screen (the list's current row) goes to its print screen, which reads it under the session.
        Dim _DocList As New ALL.AP_DocumentList With {.SessionID = frm.SessionID}
        ' The row is saved for printing and deleted again once JS_PrintCZ returns.
        _DocList.RowAdd(lblMRowID.Text) : _DocList.Save()
        CZ.MenuCZ.JS_PrintCZ(frm)
        _DocList.Del()
    End Sub
    ''' <summary>
    ''' Writes the detail grid to the session-keyed temp table, one procedure call per row. Returns
    ''' False after showing the error if anything fails.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim CMDInsert As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlClient.SqlCommand
        Dim DA As New SqlClient.SqlDataAdapter
        Try
            'I_Insert row into Detail Table
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For iRow As Integer = 0 To _detailDataTable.Rows.Count - 1
                If _detailDataTable.Rows(iRow).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so every non-deleted row is sent, not only
                ' edited ones. iRow is the row's index including deleted rows: with rows 0, 1
                ' (deleted) and 2, the kept rows get iRow 0 and 2.
                If _detailDataTable.Rows(iRow).RowState = DataRowState.Unchanged Then _detailDataTable.Rows(iRow).SetAdded()
                _detailDataTable.Rows(iRow).Item("iRow") = iRow
                _detailDataTable.Rows(iRow).EndEdit()
            Next

            If CNN.State <> ConnectionState.Open Then CNN.Open()

            DA.InsertCommand = CMDInsert
            With DA.InsertCommand
                .Connection = CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "CB_spPRRequestDetailTmp_Save"
                ' Each parameter takes its value from the named DataTable column of the row being
                ' sent. @SessionID alone is a fixed value, the same for every row.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@DebtID", SqlDbType.VarChar, 50, "DebtID")
                .Parameters.Add("@OrglID", SqlDbType.VarChar, 30, "OrglID")
                .Parameters.Add("@OrglRate", SqlDbType.Decimal, 30, "OrglRate")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                .Parameters.Add("@OrglAmt1", SqlDbType.Decimal, 20, "OrglAmt1")
                .Parameters.Add("@BaseAmt1", SqlDbType.Decimal, 20, "BaseAmt1")
                .Parameters.Add("@OrglAmt2", SqlDbType.Decimal, 20, "OrglAmt2")
                .Parameters.Add("@BaseAmt2", SqlDbType.Decimal, 20, "BaseAmt2")
                .Parameters.Add("@JobID", SqlDbType.VarChar, 20, "JobID")
                .Parameters.Add("@CostID", SqlDbType.VarChar, 20, "CostID")
                .Parameters.Add("@ACode1ID", SqlDbType.VarChar, 20, "ACode1ID")
                .Parameters.Add("@ACode2ID", SqlDbType.VarChar, 20, "ACode2ID")
                .Parameters.Add("@ACode3ID", SqlDbType.VarChar, 20, "ACode3ID")
                .Parameters.Add("@ACode4ID", SqlDbType.VarChar, 20, "ACode4ID")
                .Parameters.Add("@ACode5ID", SqlDbType.VarChar, 20, "ACode5ID")
                .Parameters.Add("@InvSeri", SqlDbType.NVarChar, 250, "InvSeri")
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
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' Updates reuse the insert procedure, so Added and Modified rows go through the same
            ' call.
            DA.UpdateCommand = DA.InsertCommand

            ' Only Added and Modified rows are taken. When none exist, GetChanges returns Nothing
            ' and no call is made, which still counts as success.
            Dim myDT As DataTable = _detailDataTable.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not myDT Is Nothing Then DA.Update(myDT)
            SaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
        End Try
    End Function
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In View the number is changed through a dialog that starts with the current number as
        ' both old and new values. Only an OK result copies the new number back. In other statuses
        ' the number is regenerated instead.
        If Status = JS_eStatus.View Then
            Dim FRM As New ALL.JS_frmEntryIDChange
            With FRM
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
    '------------- AddRow Event -------------------
    Private Sub DataAddRow()
        ' A new line is appended and filled with the amount still unallocated. For example, a
        ' header of 1,000 with lines totalling 700 gives 300; lines totalling 1,200 would give
        ' -200, which is clamped to 0.
        JS_sDataAddRow(_detailDataTable)
        Dim mBaseAmt As Decimal = nudBaseAmt.Value - dgvDetail.SummaryGet("BaseAmt")

        If mBaseAmt < 0 Then mBaseAmt = 0
        With _detailDataTable.Rows(_detailDataTable.Rows.Count - 1)
            .Item("DebtID") = ""
            ' New lines start in the base currency at rate 1, so original and base amounts are
            ' equal.
            .Item("OrglID") = _apSetup.BaseID
            .Item("OrglRate") = 1
            .Item("OrglAmt1") = mBaseAmt
            .Item("BaseAmt1") = mBaseAmt
            .Item("OrglAmt") = mBaseAmt
            .Item("BaseAmt") = mBaseAmt

            ' Job, cost and analysis codes come from the selected profile, and invoice details
            ' come from the selected object.
            .Item("JobID") = cmbProfileID.ColValue("JobID")
            .Item("CostID") = cmbProfileID.ColValue("CostID")
            .Item("ACode1ID") = cmbProfileID.ColValue("ACode1ID")
            .Item("ACode2ID") = cmbProfileID.ColValue("ACode2ID")
            .Item("ACode3ID") = cmbProfileID.ColValue("ACode3ID")
            .Item("ACode4ID") = cmbProfileID.ColValue("ACode4ID")
            .Item("ACode5ID") = cmbProfileID.ColValue("ACode5ID")

            .Item("InvName") = cmbObjectID.ColValue("ObjectName")
            .Item("InvAddress") = cmbObjectID.ColValue("Address")
            .Item("TaxCode") = cmbObjectID.ColValue("TaxCode")
            .Item("InvSeri") = cmbObjectID.ColValue("InvSeri")
            .Item("Remarks") = txtMemoVN.Text
        End With
    End Sub
    ''' <summary>
    ''' Returns False to stop the save. For manual numbering the result is the negation of
    ''' JS_fErrorPro on the number field. In Edit the existing number is kept.
    ''' </summary>
    Private Function AutoID() As Boolean
        AutoID = True
        'Valid Input
        If _Trans.IsAuto = False Then Return Not JS_fErrorPro(txtDocumentID, Status, "")

        If Status = JS_eStatus.Edit Then Return True
        'Auto run
        Dim cTransRun As New Libs.JS_Automatic
        With cTransRun
            .BranchID = cmbBranchID.Text
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value

            ' On success the generated number and its automatic text are stored. On failure both
            ' are cleared and the save stops.
            If .CreateID = True Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                Return False
            End If
        End With
    End Function
    ''' <summary>
    ''' Only a VATID change is handled. VAT is computed on the base amount BaseAmt1 with IsOrgl
    ''' False and written to BaseAmt2, and then BaseAmt2 derives OrglAmt2 so both VAT amounts agree.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim cVATCalc As New Libs.JS_VATCalc
                    cVATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    cVATCalc.AmtCalcVAT = .Item("BaseAmt1", _iRow).Value
                    cVATCalc.IsOrgl = False
                    cVATCalc.Calc()
                    .Item("BaseAmt2", _iRow).Value = cVATCalc.AmtVAT
                    BaseAmt2("BaseAmt2", _iRow)
            End Select
        End With
    End Sub


    Private Sub OrglAmt1(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Editing the original amount derives the base amount from currency and rate. VAT is
            ' recomputed only when the line has a VATID.
            .Item("BaseAmt1", _iRow).Value = JS_fOrgl2Base(.Item("OrglID", _iRow).Value, .Item("OrglAmt1", _iRow).Value, .Item("OrglRate", _iRow).Value)
            If Not JS_fIsNull(.Item("VATID", _iRow).Value, "") = "" Then VATCalc("VATID", _iRow)
        End With
    End Sub
    Private Sub BaseAmt1(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' This is the reverse of OrglAmt1: the original amount is derived from the base
            ' amount, and VAT is recomputed when a VATID is present.
            .Item("OrglAmt1", _iRow).Value = JS_fBase2Orgl(.Item("OrglID", _iRow).Value, .Item("BaseAmt1", _iRow).Value, .Item("OrglRate", _iRow).Value)
            If Not JS_fIsNull(.Item("VATID", _iRow).Value, "") = "" Then VATCalc("VATID", _iRow)
        End With
    End Sub
    Private Sub OrglAmt2(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' VAT amounts convert between original and base without triggering another VAT
            ' calculation, so the chain ends here.
            .Item("BaseAmt2", _iRow).Value = JS_fOrgl2Base(.Item("OrglID", _iRow).Value, .Item("OrglAmt2", _iRow).Value, .Item("OrglRate", _iRow).Value)
        End With
    End Sub
    Private Sub BaseAmt2(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            .Item("OrglAmt2", _iRow).Value = JS_fBase2Orgl(.Item("OrglID", _iRow).Value, .Item("BaseAmt2", _iRow).Value, .Item("OrglRate", _iRow).Value)
        End With
    End Sub

End Class
