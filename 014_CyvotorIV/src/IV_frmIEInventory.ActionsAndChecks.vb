' Handles the action-bar commands of an inventory document form (add, copy, edit, delete, save)
' and the checks that gate saving. Header records live in _dt, shown through the binding source
' bds, and lblMRowID links the current header to its detail rows in _dtD, which are shown in
' dgvDetail. Status 2 means adding and Status 3 means editing; Add and Copy set 2, Edit sets 3. A
' save runs BefSave (header fields, detail presence, concurrency stamp), then SaveDetail, then
' location, store and balance checks, then numbering and a duplicate check, and only then Save.
' RowID is regenerated on every save attempt and serves as the session key for the helper checks
' that run during that attempt.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.ALL
Partial Public Class IV_frmIEInventory
    Inherits JS_Form

#Region " Declare Object "
#End Region
#Region " Declare Variables "
#End Region
#Region "LockEntry"
    ''' <summary>
    ''' Sets which cells of one detail row the user may edit, based on the header's state.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            '=========Kiem tra xem co so luong nhap vao khong, neu co thi khong cho sua so luong===========
            If nudiStatus.Value > 0 Then
                ' When nudiStatus is above zero, item, store, location, factor, quantity and
                ' inventory-account cells are locked, and the row is tagged "Locked" so other code
                ' can recognise it.
                For i As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(i).Name
                        Case "ItemID", "ColorID", "ItemSize", "StoreID", "LocationID", "Factor", _
                             "InvQty", "VolQty", "PkgQty", "InvAcctID"
                            .Rows(_Row).Cells(i).ReadOnly = True
                    End Select
                Next i
                .Rows(_Row).Tag = "Locked"
            End If
            ' With no linked source document (empty lblIRSMRowID), the item, color and size cells
            ' follow the row's own ReadOnly state; with a link they are always locked.
            If lblIRSMRowID.Text.Equals("") Then
                .Rows(_Row).Cells("ItemID").ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Cells("ColorID").ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Cells("ItemSize").ReadOnly = .Rows(_Row).ReadOnly
            Else
                .Rows(_Row).Cells("ItemID").ReadOnly = True
                .Rows(_Row).Cells("ColorID").ReadOnly = True
                .Rows(_Row).Cells("ItemSize").ReadOnly = True
            End If
            ' Factor cannot be edited when the item has a fixed factor or when both units of
            ' measure are the same, since then it carries no information.
            .Rows(_Row).Cells("Factor").ReadOnly = IIf(.Rows(_Row).Cells("IsFixedFactor").Value OrElse IsSameUM(_Row), True, False)
        End With
    End Sub
#End Region
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Appends an empty header row, and the next line moves bds onto that row so the bound
        ' controls edit it.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        ' A fresh MRowID identifies the new document, and clearing lblIRSMRowID leaves it unlinked
        ' to any source document.
        lblMRowID.Text = JS_NewID()
        lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today()
        cmbBranchID.Text = JS_BranchID
        nudiStatus.Value = 0
        ' nudiApp is 1 when the transaction type uses approval and 2 otherwise; EditClick applies
        ' the same rule again.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        nudiData.Value = 1
        chkIsFixedCost.Checked = False


        cmbProfileID.SelectedIndex = -1
        ' When only one profile exists it is preselected; otherwise the user must pick one, which
        ' BefDetail enforces.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' Reloads the detail grid under the new MRowID so that any detail entered belongs to this
        ' document.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                ' Copy does nothing when there are no headers or when the current row is deleted.
                If _dt.Rows.Count <= 0 Then Exit Sub
                Dim _sRow As DataRow = CType(bds.Current, DataRowView).Row
                If _sRow.RowState = DataRowState.Deleted Then Exit Sub

                'Tạo một DataRow mới, lưu ý không sử dụng NewRow mà dùng bảng nguồn
                'để sau nãy có sự thay đổi cấu trúc bảng nguồn sẽ KHÔNG ảnh hưởng đến code
                Dim _nRow As DataRow = _dt.NewRow
                ' Copies every column by index, including the old MRowID, which is replaced with a
                ' new ID further down.
                For i As Integer = 0 To _dt.Columns.Count - 1
                    _nRow.Item(i) = _sRow.Item(i)
                Next i
                _dt.Rows.Add(_nRow)
                bds.Position = Libs.JS_fViewIndex(bds, _nRow)

                JS_ActionBar1.Status = 2

                lblMRowID.Text = JS_NewID()
                ' The copy gets a new ID, becomes unlinked, and resets nudiData, nudiStatus and
                ' the date, so it starts as a fresh unposted document.
                lblIRSMRowID.Text = ""

                nudiData.Value = 1

                nudiStatus.Value = 0

                cldDocumentDate.Value = Today

                txtDocumentID.Focus()
                ' The detail rows are processed by JS_sDataCopy on their RowID column, then their
                ' references to other documents are cleared so the copy does not inherit those
                ' links.
                JS_sDataCopy(_dtD, "RowID")
                For i As Integer = 0 To _dtD.Rows.Count - 1
                    _dtD.Rows(i)("SOMRowID") = "" : _dtD.Rows(i)("PPMRowID") = ""
                    _dtD.Rows(i)("PMMRowID") = "" : _dtD.Rows(i)("PMFRowID") = ""
                Next i
            Case "GJ"
                Print("GJ")
        End Select
    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        If Not JS_ActionBar1.DelEnable Then Exit Sub
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is read before Del, because Del removes the row and moves bds, so
        ' the audit log still receives the deleted document's number.
        Dim SID As String = txtDocumentID.Text
        If Del() Then LockEdit() : JS_sAuditLog(MenuID, "Delete", SID, 0)
    End Sub
    Private Function Del() As Boolean
        Dim _Result As Boolean = False
        Dim _sParam() As String = {"@MRowID"}
        Dim _oValue() As Object = {lblMRowID.Text}
        Dim _Position As Integer = bds.Position
        ' Deletes the whole document on the database side by MRowID; the local row is removed only
        ' if that call succeeds.
        If JS_fExecuteNonQuery("IV_spIEInventory_Del", _sParam, _oValue, True) Then
            _Result = True
            bds.RemoveAt(_Position)
            ' AcceptChanges drops the pending deletion from _dt so it is not sent again on a later
            ' save.
            _dt.AcceptChanges()
            ' Repositioning example with 5 rows: deleting position 4 leaves a count of 4, so the
            ' position becomes 3 (the new last row). Deleting position 2 keeps position 2, which
            ' is now the next row. Deleting the only row gives a position of -1.
            If _Position = bds.Count Then
                bds.Position = _Position - 1
            ElseIf _Position > 0 Then
                bds.Position = _Position
            End If
        End If
        Return _Result
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1

        ' LockEntry runs before the EditEnable test, and the handler stops if editing is not
        ' allowed.
        LockEntry()

        If Not JS_ActionBar1.EditEnable Then Exit Sub

        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)

        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

        ' If the date falls in a locked period, focus stays on the date and the handler exits.
        ' Status is already 3 at that point, so the date remains editable.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus() : Exit Sub
        End If

        ' Otherwise the date is frozen for the rest of the edit.
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub
#Region "SAVE Functions"
    Private Function BefDetail() As Boolean
        AP_Err.Clear()

        ' All three checks are evaluated before they are combined, so every failing field gets its
        ' error marker; a True result from JS_fErrorPro means that field has an error.
        Dim _1, _2, _3 As Boolean
        _1 = JS_fErrorPro(txtMemoVN, Me.Status, "")
        _2 = JS_fErrorPro(cmbProfileID, Me.Status, "")
        _3 = JS_fErrorPro(cmbBranchID, Me.Status, "")
        ' On any header error the first tab is selected so the marked fields are visible.
        If _1 OrElse _2 OrElse _3 Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        '================Kiem tra ngay
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not ControlRequire() Then Return False
        Return True
    End Function

    Private Function CheckItemBal() As Boolean
        Dim _Result As Boolean = True
        ' The balance check is skipped for read-only grids, for transaction "II" and for an empty
        ' grid.
        If dgvDetail.ReadOnly Then Return _Result
        If TransID.Equals("II") Then Return _Result
        If dgvDetail.RowCount <= 0 Then Return _Result
        'fCheckItemBal lưu ý ItemID phải sắp xếp Tăng dần
        Dim _IL As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Rows without an ItemID, such as the trailing blank row, are not sent to the
                ' balance check.
                If JS_fIsNull(.Rows(i).Cells("ItemID").Value, "").Equals("") Then Continue For
                _IL.InvAcctID = .Rows(i).Cells("InvAcctID").Value
                _IL.StoreID = .Rows(i).Cells("StoreID").Value
                _IL.LocationID = JS_fIsNull(.Rows(i).Cells("LocationID").Value, "")
                _IL.ItemID = .Rows(i).Cells("ItemID").Value
                _IL.ColorID = .Rows(i).Cells("ColorID").Value
                _IL.ItemSize = .Rows(i).Cells("ItemSize").Value

                _IL.InvQty = .Rows(i).Cells("InvQty").Value
                _IL.VolQty = .Rows(i).Cells("VolQty").Value
                _IL.RowAdd()
            Next i
        End With
        With _IL
            ' The list is keyed by this save attempt's RowID plus the branch, document ID and
            ' nudiData. Del, Save and BalCheck are then called in that order on the same object.
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = nudiData.Value
            .Del()
            .Save()
            If Not .BalCheck() Then _Result = False
        End With
        Return _Result
    End Function
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        ' A document with no detail rows is rejected with a message.
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        _dtD.AcceptChanges()
        If Not RequiredCell() Then Return False
        ' In edit mode, the stamp now stored for this MRowID is compared with lblStampID. Any
        ' difference means another user changed the document after it was loaded, and the save is
        ' refused.
        If Status = 3 Then
            'Kiem tra xem co thay doi Status cua bang Master hay khong
            _Stamp.MRowID = lblMRowID.Text
            Dim _sStampID As String = _Stamp.StampGet()
            If String.Compare(_sStampID, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi " _
                            & "anh/chị đang chỉnh sửa." & ControlChars.CrLf _
                            & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & ControlChars.CrLf _
                            & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Checks one detail row against the extra dimensions its offset account requires, such as job,
    ''' cost and ACode1 to ACode5.
    ''' </summary>
    Private Function RequiredSub(ByVal _Row As Integer) As Boolean
        Dim _Result As Boolean = True
        'add DocList để kiểm tra có nhập tk nợ hay không
        Dim _RSA As New AP_RequireSubAcct
        With _RSA
            ' Only this row's OffAcctID is registered under the current session before Check sets
            ' the Is* flags.
            .SessionID = RowID : .RowAdd(JS_fIsNull(dgvDetail.Rows(_Row).Cells("OffAcctID").Value, ""))
            .Save() : .Check()
            With dgvDetail
                If _RSA.IsJob Then
                    If JS_fIsNull(.Rows(_Row).Cells("JobID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("JobID").ErrorText = "Ô này bắt buộc nhập."
                        ' Each missing required dimension gets an error text, and its column is
                        ' shown so the user can see the error even if the column was hidden.
                        .Columns("JobID").Visible = True : _Result = False
                    End If
                End If
                If _RSA.IsCost Then
                    If JS_fIsNull(.Rows(_Row).Cells("CostID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("CostID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("CostID").Visible = True : _Result = False
                    End If
                End If
                If _RSA.IsACode1 Then
                    If JS_fIsNull(.Rows(_Row).Cells("ACode1ID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("ACode1ID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ACode1ID").Visible = True : _Result = False
                    End If
                End If
                If _RSA.IsACode2 Then
                    If JS_fIsNull(.Rows(_Row).Cells("ACode2ID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("ACode2ID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ACode2ID").Visible = True : _Result = False
                    End If
                End If
                If _RSA.IsACode3 Then
                    If JS_fIsNull(.Rows(_Row).Cells("ACode3ID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("ACode3ID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ACode3ID").Visible = True : _Result = False
                    End If
                End If
                If _RSA.IsACode4 Then
                    If JS_fIsNull(.Rows(_Row).Cells("ACode4ID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("ACode4ID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ACode4ID").Visible = True : _Result = False
                    End If
                End If
                If _RSA.IsACode5 Then
                    If JS_fIsNull(.Rows(_Row).Cells("ACode5ID").Value, "").Equals("") Then
                        .Rows(_Row).Cells("ACode5ID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ACode5ID").Visible = True : _Result = False
                    End If
                End If
            End With
        End With: Return _Result
    End Function
    Private Function RequiredCell() As Boolean
        Dim _Result As Boolean = True
        With dgvDetail
            ' Errors are cleared first. Every row is then checked without stopping at the first
            ' failure, so the user sees all problems at once.
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                'Bo qua dong tong
                If JS_fIsNull(.Rows(i).Cells("ItemID").Value, "").Equals("") _
                    AndAlso i = .RowCount - 1 Then Continue For

                If JS_fIsNull(.Rows(i).Cells("ItemID").Value, "").Equals("") Then
                    .Rows(i).Cells("ItemID").ErrorText = "Ô này bắt buộc nhập." : _Result = False
                End If
                If JS_fIsNull(.Rows(i).Cells("StoreID").Value, "").Equals("") Then
                    .Rows(i).Cells("StoreID").ErrorText = "Ô này bắt buộc nhập."
                    .Columns("StoreID").Visible = True
                    _Result = False
                End If
                ' Factor must be positive.
                If .Rows(i).Cells("Factor").Value <= 0 Then
                    .Rows(i).Cells("Factor").ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True : _Result = False
                End If
                ' A factor of exactly 1 between different units is treated as not entered, but
                ' only when txtSystemID is empty.
                If .Rows(i).Cells("Factor").Value = 1 AndAlso Not IsSameUM(i) AndAlso txtSystemID.Text.Equals("") Then
                    .Rows(i).Cells("Factor").ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True : _Result = False
                End If
                ' Color and size are required only when the item's IsColor or IsSize flag converts
                ' to 1; a size of 0 counts as missing.
                If JS_fC01(.Rows(i).Cells("IsColor").Value) = 1 Then
                    If JS_fIsNull(.Rows(i).Cells("ColorID").Value, "").Equals("") Then
                        .Rows(i).Cells("ColorID").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ColorID").Visible = True : _Result = False
                    End If
                End If
                If JS_fC01(.Rows(i).Cells("IsSize").Value) = 1 Then
                    If .Rows(i).Cells("ItemSize").Value = 0 Then
                        .Rows(i).Cells("ItemSize").ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ItemSize").Visible = True : _Result = False
                    End If
                End If
                If JS_fIsNull(.Rows(i).Cells("InvAcctID").Value, "").Equals("") Then
                    .Rows(i).Cells("InvAcctID").ErrorText = "Ô này bắt buộc nhập."
                    .Columns("InvAcctID").Visible = True : _Result = False
                End If
                If JS_fIsNull(.Rows(i).Cells("OffAcctID").Value, "").Equals("") Then
                    .Rows(i).Cells("OffAcctID").ErrorText = "Ô này bắt buộc nhập."
                    .Columns("OffAcctID").Visible = True : _Result = False
                End If
                If Not RequiredSub(i) Then _Result = False
                ' When txtSystemID is set, checking for that row ends here, with no quantity or
                ' amount recalculation.
                If Not txtSystemID.Text.Equals("") Then Continue For
                ' With the same unit of measure, InvQty and VolQty must match, so QtyCalc is run
                ' from InvQty to realign them.
                If .Rows(i).Cells("InvQty").Value <> .Rows(i).Cells("VolQty").Value AndAlso IsSameUM(i) Then
                    QtyCalc("InvQty", i)
                End If
                If Not chkIsFixedCost.Checked Then
                    ' Unless cost is fixed, CostAmt is recalculated only when it differs from
                    ' InvQty × InvCost by 10 or more. Example with InvQty 3 and InvCost 1000: a
                    ' CostAmt of 2995 (off by 5) is kept, while 2980 (off by 20) triggers AmtCalc.
                    If JS_fABS(.Rows(i).Cells("InvQty").Value * .Rows(i).Cells("InvCost").Value - .Rows(i).Cells("CostAmt").Value) >= 10 Then
                        AmtCalc("InvCost", i)
                    End If
                End If
            Next i
        End With: Return _Result
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new RowID per attempt gives RequiredSub, JS_fCheckLocation and CheckItemBal a fresh
        ' session key.
        RowID = JS_NewID()

        If Not BefSave() Then Exit Sub
        If Not SaveDetail() Then Exit Sub
        If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub
        ' Store permission and stock balance are checked only when txtSystemID is empty.
        If txtSystemID.Text.Equals("") Then
            If Not JS_fCheckStoreAllow(dgvDetail, "StoreID") Then Exit Sub
            If Not CheckItemBal() Then Exit Sub
        End If
        'Tu dong tao so
        If Not AutoID() Then Exit Sub
        'Check trung
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus() : Exit Sub
        End If
        ' Status is captured before Save and LockEdit so the audit entry records "Add" for Status
        ' 2 and "Edit" otherwise.
        Dim _Status As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub
#End Region
End Class
