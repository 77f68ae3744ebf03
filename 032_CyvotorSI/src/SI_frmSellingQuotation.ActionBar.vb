' Handles the action-bar commands of the selling quotation form: add, copy, edit, delete, save,
' undo and print, plus a right-click menu on the detail grid. Header data lives in _dt behind the
' binding source bds, and the detail lines live in _dtD and dgvDetail. Status is 1 when browsing,
' 2 when adding and 3 when editing. StatusChanged resets controls whenever that value changes. A
' save runs in this order: BefSave (header, grid and stamp checks), then SaveDetail, AutoID, the
' duplicate-number check, and finally Save, which writes the header through one stored procedure
' inside a transaction.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL
Partial Public Class SI_frmSellingQuotation
    Inherits JS_Form

    ''' <summary>
    ''' Builds a two-item context menu for dgvDetail. Each item's Tag ("IVB" or "PNC") is the key
    ''' that mnu_Click dispatches on, so changing a Tag here also requires changing the matching
    ''' Case there.
    ''' </summary>
    Private Sub MenuAdd()
        Dim menu As New ContextMenuStrip
        For i As Integer = 1 To 2
            Dim Item As New ToolStripMenuItem
            Select Case i
                Case 1
                    Item.Image = My.Resources.Add
                    Item.Text = "Kiểm tra số dư tồn kho"
                    Item.Tag = "IVB"
                Case 2
                    Item.Image = My.Resources.Tag
                    Item.Text = "Kiểm tra Định mức"
                    Item.Tag = "PNC"
            End Select
            AddHandler Item.Click, AddressOf mnu_Click
            menu.Items.Add(Item)
        Next
        dgvDetail.Menu(menu)
        dgvDetail.IsUsedID = False
    End Sub

    ''' <summary>
    ''' Routes a context-menu click by the sender's Tag. "IVB" reuses the stock-balance button
    ''' handler, and "PNC" runs a BOM check over the detail grid.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case = "IVB"
                btnIVB_Click(btnIVB, e)
            Case = "PNC"
                Dim FBOMCheck As New PM_BOMCheck
                With FBOMCheck
                    ' The check is given the grid and the names of its item, colour and size
                    ' columns, so these must match dgvDetail's column names.
                    .Grid = dgvDetail
                    .FItemID = "ItemID"
                    .FColorID = "ColorID"
                    .FItemSize = "ItemSize"
                    .Check()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Starts a new quotation by appending an empty header row, moving the binding source onto it
    ''' and switching the bar to status 2 (adding).
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' A fresh MRowID is generated before LoadDetail below, so the detail grid is loaded for an
        ' ID that has no saved lines yet.
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldDevPRDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiSQType.Value = 0
        nudiStatus.Value = 0
        ' The approval flag starts at 1 when the transaction type has IsApp set, and at 2
        ' otherwise.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        ' The profile is picked automatically only when exactly one choice exists; otherwise it
        ' stays unselected for the user to choose.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        ' When the document number is auto-assigned its box is disabled, so focus goes to the
        ' document date instead.
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        LoadDetail(lblMRowID.Text)

    End Sub

    ''' <summary>
    ''' Handles sub-menu items of the action bar, keyed by the sender's Tag; only "Copy" is handled.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Dim Str As Object = Sender.Tag
        Dim opt As DataRow
        Dim i As Integer
        Select Case Str
            Case "Copy"
                ' Đối với thông tin chung
                If _dt.Rows.Count <= 0 Then Exit Sub
                ' A deleted row cannot be read through its current values, so copying stops when
                ' the current row is in the Deleted state.
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                opt = _dt.NewRow()
                ' Copies every header column from the current row into the new row, including its
                ' MRowID; that ID is replaced by a new one through lblMRowID a few lines below.
                For i = 0 To _dt.Columns.Count - 1
                    opt(i) = CType(bds.Current, DataRowView).Row(i)

                Next
                _dt.Rows.Add(opt)
                bds.Position = Libs.JS_fViewIndex(bds, opt)
                JS_ActionBar1.Status = 2
                txtDocumentID.Focus()
                lblMRowID.Text = JS_NewID()
                ' Lets JS_sDataCopy process the detail table _dtD, keyed on its "RowID" column,
                ' after the header copy.
                JS_sDataCopy(_dtD, "RowID")

        End Select
    End Sub

    ''' <summary>
    ''' Runs LockEntry before the delete proceeds.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is read before Del, because Del removes the row and moves the
        ' binding source, after which the textbox would show another record.
        Dim DocumentID As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", DocumentID, 0)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current quotation through SI_spSellingQuotation_Del using the MRowID label. The
    ''' local row is removed only when the call reports success. Returns True on success.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim sp As String = "SI_spSellingQuotation_Del"
        Dim inParam(0) As SqlParameter
        inParam(0) = New SqlParameter
        inParam(0).ParameterName = "@MRowID"
        inParam(0).Value = lblMRowID.Text
        ' The position is captured before removal so the cursor can be placed afterwards.
        Dim i As Integer = bds.Position
        If JS_fExecuteNonQuery(sp, inParam, True) Then
            Del = True
            bds.RemoveAt(i)
            _dt.AcceptChanges()
            LockEdit()
            ' If the deleted row was the last one, the cursor moves back one place. For example,
            ' with 5 rows, deleting index 4 leaves a count of 4, so the position becomes 3.
            ' Otherwise the next row slides into index i and stays selected. Deleting the only row
            ' gives a position of -1.
            If i = bds.Count Then
                bds.Position = i - 1
            ElseIf i > 0 Then
                bds.Position = i
            End If
        End If
    End Function

    ''' <summary>
    ''' Switches to edit mode (status 3) only when LockEntry leaves EditEnable set. The detail lines
    ''' are then reloaded.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        ' When the transaction type has no approval step, the approval flag is forced to 2;
        ' otherwise its current value is kept.
        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)
        ' When AP_DateLocked.Check returns True for the current date, focus goes to the date so it
        ' can be changed. Otherwise the date field is disabled for the rest of the edit.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Exit Sub
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Validates the header before any detail work. The first group of required fields, or a failed
    ''' date check, switches SuperTabControl2 back to its first tab so the flagged control is
    ''' visible. The Or chain evaluates every JS_fErrorPro call, so all of the listed controls are
    ''' checked even after one fails.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(nudOrglRate, Status, "") _
            Or JS_fErrorPro(cmbOrglID, Status, "") _
            Or JS_fErrorPro(txtMemoVN, Status, "") _
            Or JS_fErrorPro(cmbObjectID, Status, "") _
            Or JS_fErrorPro(cmbProfileID, Status, "") _
            Or JS_fErrorPro(cmbBranchID, Status, "") _
            Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        If Not ControlRequire() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Runs the header, grid and concurrency checks. The early Exit Function returns the default
    ''' value, False.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Exit Function
        ' Pending detail edits are committed into _dtD before the row count and cell checks read
        ' the grid.
        _dtD.AcceptChanges()
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        If Not RequiredCell() Then Return False
        ' In edit mode, the stamp stored for this MRowID is reread and compared with the one shown
        ' when editing began. String.Compare returns non-zero when they differ, and that converts
        ' to True, which blocks the save.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim StampID As String = _Stamp.StampGet
            If String.Compare(StampID, lblStampID.Text) Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Validates every detail row and marks the failing cells with ErrorText. It also reveals
    ''' hidden columns that need input. Returns True only when no row failed. It also recalculates
    ''' quantities and amounts, so running the check can change cell values.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            .ErrorClear()
            For r As Integer = 0 To .RowCount - 1
                ' Only a blank ItemID on the final grid row is skipped; a blank ItemID on any
                ' earlier row is an error.
                If JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") AndAlso r = .RowCount - 1 Then Continue For
                If JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") Then
                    .Item("ItemID", r).ErrorText = "Ô này bắt buộc nhập."
                    RequiredCell = False
                End If
                If .Item("Factor", r).Value <= 0 Then
                    .Item("Factor", r).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    RequiredCell = False
                End If
                ' A factor of 1 is rejected when IsSameUM(r) is False for the row.
                If .Item("Factor", r).Value = 1 AndAlso Not IsSameUM(r) Then
                    .Item("Factor", r).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    RequiredCell = False
                End If
                If JS_fC01(.Item("IsColor", r).Value) = 1 Then
                    If JS_fIsNull(.Item("ColorID", r).Value, "").Equals("") Then
                        .Item("ColorID", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ColorID").Visible = True
                        RequiredCell = False
                    End If
                End If
                If JS_fC01(.Item("IsSize", r).Value) = 1 Then
                    If .Item("ItemSize", r).Value = 0 Then
                        .Item("ItemSize", r).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ItemSize").Visible = True
                        RequiredCell = False
                    End If
                End If

                If JS_fIsNull(.Item("VATID", r).Value, "").Equals("") Then
                    .Item("VATID", r).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("VATID").Visible = True
                    RequiredCell = False
                End If
                ' Date1 must not be after Date2; for example, Date1 of the 10th and Date2 of the
                ' 9th gives -1 and is flagged.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", r).Value), CDate(.Item("Date2", r).Value)) < 0 Then
                    .Item("Date1", r).ErrorText = "Từ ngày phải <= đến ngày."
                    .Columns("Date1").Visible = True
                    .Columns("Date2").Visible = True
                    RequiredCell = False
                End If
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", r).Value)) < 0 Then
                    .Item("Date1", r).ErrorText = "Lịch nhận hàng phải sau ngày lập báo giá."
                    .Columns("Date1").Visible = True
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", r).ErrorText)
                    RequiredCell = False
                End If
                ' When IsSameUM(r) is True and the two quantities differ, the row is recalculated
                ' from InvQty.
                If .Item("InvQty", r).Value <> .Item("VolQty", r).Value AndAlso IsSameUM(r) Then
                    QtyCalc("InvQty", r)
                End If
                ' With a fixed factor, a drift of up to 1 is tolerated. For example, InvQty 10
                ' with Factor 2.5 and VolQty 24 differs by 1 and is kept, while VolQty 23 differs
                ' by 2 and triggers recalculation.
                If .Item("IsFixedFactor", r).Value AndAlso JS_fABS((.Item("InvQty", r).Value * .Item("Factor", r).Value) - .Item("VolQty", r).Value) > 1 Then
                    QtyCalc("InvQty", r)
                End If
                ' Amounts are recomputed from the unit price when quantity and price are both set
                ' but either amount is still zero.
                If .Item("InvQty", r).Value <> 0 AndAlso .Item("InvUnit", r).Value <> 0 AndAlso (.Item("OrglAmtBefVAT", r).Value = 0 OrElse .Item("BaseAmtBefVAT", r).Value = 0) Then
                    AmtCalc("InvUnit", r)
                End If
            Next
        End With
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()

        If Not BefSave() Then
            Return
        End If
        If Not SaveDetail(RowID) Then
            Exit Sub
        End If

        If Not AutoID() Then
            Exit Sub
        End If

        ' Runs after AutoID, so the number being checked is the one that will actually be stored.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' The status is captured before LockEdit runs, so the audit entry can still say whether
        ' this save was an Add (status 2) or an Edit.
        Dim iStatus As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(iStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0)
            If _Trans.IsMsg Then
                ButtonStatus("MSG")
            End If
        End If

    End Sub

    Private Function Save() As Boolean
        Save = False
        Dim SQLCom As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())

        Dim tnsSQL As SqlTransaction = Nothing
        Try
            cnn.Open()
            tnsSQL = cnn.BeginTransaction("A")
            With SQLCom
                .Connection = cnn
                ' A CommandTimeout of 0 makes ADO.NET wait indefinitely for the procedure.
                .CommandTimeout = 0
                .Transaction = tnsSQL
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingQuotation_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@SalesmanID", cmbSalesmanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@DevPRNumber", txtDevPRNumber.Text)
                .Parameters.AddWithValue("@DevPRDate", cldDevPRDate.Value)
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevPayment", txtDevPayment.Text)
                .Parameters.AddWithValue("@iSQType", nudiSQType.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                ' The document number's Tag supplies the auto-numbering text, with an empty string
                ' when the Tag is Nothing.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With

            tnsSQL.Commit()
            bds.EndEdit()

            Save = True
        Catch ex As Exception
            Try
                tnsSQL.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            SQLCom.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Discards uncommitted header changes in _dt, leaves edit mode and reloads the detail lines
    ''' for the current MRowID.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the setup and transaction settings on every status change, then enables or disables
    ''' controls for the new mode.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)

        _Entry.ActionStatus = Status
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
            ' When the quotation currency equals the base currency, the exchange rate is fixed at
            ' 1 and locked; any other currency makes the rate editable.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnCFI.Enabled = Not CloseButton
        btnPrice.Enabled = Not CloseButton
        btnExcel.Enabled = Not CloseButton AndAlso Status = 2
        ' btnID follows CanEdit while browsing, is always enabled while adding, and is disabled
        ' while editing.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        If _Trans.IsAuto Then
            txtDocumentID.Enabled = False
        End If
        ' The document number cannot be changed during an edit, and it also stays locked whenever
        ' numbering is automatic.
        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
End Class
