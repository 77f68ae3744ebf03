' Handles the list and detail workflow for one transfer document on this form. Find fills the
' list, and Add, Copy and Edit start a record, while LoadDetail fills the detail grid and records
' a stamp for the current header. LockCell then decides which detail cells and action bar buttons
' stay editable. Before saving, BefSave runs header checks, cell checks, store permission checks,
' a balance check and, in edit mode, a stamp comparison, and stops at the first failure. The
' tables _dt and _dtD, the binding source bds and the header ID held in lblMRowID.Text are shared
' by these steps.
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL

Partial Public Class IV_frmTransferItem
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""

        Dim obj As Libs.JS_Session = New Libs.JS_Session
        With obj
            .CFID = "BranchID"
            .SessionID = RowID
            .iAllow = 1
            .CodeID = "%"
            If .Save12() = False Then Exit Sub
        End With

        Dim ArrPara As String() = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim ArrVal As Object() = {RowID, _Where1, _Where2, JS_OutputName}
        ' The new table is bound to bds, and both the action bar and the list grid are bound to
        ' bds, so all three follow one current position. LockEdit runs only after that binding is
        ' in place.
        _dt = JS_fReturnDataTable("IV_spTransferItem_Find", ArrPara, ArrVal, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' The detail query takes _MRowID, but the stamp below is read for lblMRowID.Text. Every caller
    ''' shown passes lblMRowID.Text, so the two match.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim ArrPara As String() = {"@MRowID", "@TransID"}
        Dim ArrVal As Object() = {_MRowID, TransID}
        _dtD = JS_fReturnDataTable("IV_spTransferItemDetail_Load", ArrPara, ArrVal, True)
        dgvDetail.DataSource = _dtD

        ' This stamp is kept in lblStampID. In edit mode BefSave compares it with a freshly read
        ' stamp.
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()

        LockCell()
    End Sub

    ''' <summary>
    ''' Applies the per-row rule to every detail row, including an empty last row if the grid shows
    ''' one.
    ''' </summary>
    Private Sub LockCell()
        For _i As Integer = 0 To dgvDetail.RowCount - 1
            LockCell(_i)
        Next
    End Sub

    ''' <summary>
    ''' When nudiStatus is above zero, the fixed list of item, store, location, factor, quantity and
    ''' account columns is locked, the row is tagged "Locked", delete is disabled, and edit is
    ''' allowed only with CanEdit, CanRL and Status of 1 or less. Otherwise the lock depends on
    ''' iLock and lblIRSMRowID, as traced below.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            If nudiStatus.Value > 0 Then
                Dim strColumns As String
                For i As Integer = 0 To .ColumnCount - 1
                    strColumns = .Columns(i).Name
                    Select Case strColumns
                        Case "ItemID", "ColorID", "ItemSize", _
                             "StoreID1", "StoreID2", "LocationID1", "LocationID2", "Factor", _
                             "InvQty", "VolQty", "InvAcctID1", "InvAcctID2"
                            .Item(i, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"

                JS_ActionBar1.DelEnable = False
                JS_ActionBar1.EditEnable = (CanEdit AndAlso CanRL) _
                                            And (Status <= 1)
            Else
                ' For example, with iLock 0 and an empty lblIRSMRowID, the three identity cells
                ' follow the row's own ReadOnly. With iLock 0 but lblIRSMRowID set, those cells
                ' are locked, the buttons are restricted and the Tag is left unchanged.
                If .Item("iLock", _Row).Value = 0 AndAlso lblIRSMRowID.Text.Equals("") Then
                    .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Rows(_Row).Tag = ""
                Else
                    .Item("ItemID", _Row).ReadOnly = True
                    .Item("ColorID", _Row).ReadOnly = True
                    .Item("ItemSize", _Row).ReadOnly = True

                    If .Item("iLock", _Row).Value > 0 Then
                        .Rows(_Row).Tag = "Locked"
                    End If

                    JS_ActionBar1.DelEnable = False
                    JS_ActionBar1.EditEnable = (CanEdit AndAlso CanRL) _
                                                And (Status <= 1)
                End If
            End If

            ' This runs in every branch. Factor is read-only when the item has a fixed factor or
            ' IsSameUM holds for the row.
            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUM(_Row)
        End With
    End Sub

    ''' <summary>
    ''' The new blank row is located by its DataRow rather than by its last index, so the position
    ''' is right even when the view is sorted.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        lblMRowID.Text = JS_NewID()
        lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        ' nudiApp becomes 1 when the transaction setting IsApp is set, and 2 otherwise.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsFixedCost.Checked = False

        cmbProfileID.SelectedIndex = -1
        ' The profile is cleared first and only preselected when exactly one choice exists.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If

        ' Loads the detail lines for the freshly generated ID, so the grid and the stamp both
        ' refer to the new record.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Dim strTag As Object = Sender.Tag
        If strTag = "Copy" Then
            SuperTabControl1.SelectedTabIndex = 1

            ' The tab switch above still happens when the list is empty; only the copy is skipped.
            If _dt.Rows.Count <= 0 Then Exit Sub
            Dim drSrc As DataRow = CType(bds.Current, DataRowView).Row
            If drSrc.RowState = DataRowState.Deleted Then Exit Sub
            ' Every column of the current header is copied, including its ID. The ID is then
            ' replaced by a new JS_NewID value, and the status, data flag and date are reset.
            Dim dr As DataRow = _dt.NewRow
            'copy from source to clone
            For _i As Integer = 0 To _dt.Columns.Count - 1
                dr.Item(_i) = drSrc.Item(_i)
            Next
            _dt.Rows.Add(dr)
            ' The list may be sorted, so the copy is found by its row, not by its place in the table.
            bds.Position = Libs.JS_fViewIndex(bds, dr)
            JS_ActionBar1.Status = 2

            lblMRowID.Text = JS_NewID()
            lblIRSMRowID.Text = ""
            nudiStatus.Value = 0
            nudiData.Value = 1
            cldDocumentDate.Value = Today
            txtDocumentID.Focus()

            'Xoá IDRow và MRowID ở bảng con
            JS_sDataCopy(_dtD, "RowID")
            ' Unlike Add, Copy does not call LoadDetail, so _dtD keeps the source's lines. On each
            ' line the four SOMRowID, PPMRowID, PMMRowID and PMFRowID links are blanked.
            For i As Integer = 0 To _dtD.Rows.Count - 1
                _dtD.Rows(i)("SOMRowID") = ""
                _dtD.Rows(i)("PPMRowID") = ""
                _dtD.Rows(i)("PMMRowID") = ""
                _dtD.Rows(i)("PMFRowID") = ""
            Next

        ElseIf strTag = "GJ" Then
            Print("GJ")
        End If
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        If Not JS_ActionBar1.DelEnable Then Exit Sub
    End Sub

    ''' <summary>
    ''' The document ID is read before Del, because Del removes the current row and moves the list
    ''' position.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim strDocID As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", strDocID, 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the stored procedure succeeds, and the list row is removed only in
    ''' that case. For example, with 5 rows, deleting position 4 leaves Count 4, so the position
    ''' moves to 3. Deleting position 2 keeps position 2, which now shows the next row. Deleting
    ''' position 0 sets no position explicitly. Deleting the only row sets the position to -1.
    ''' </summary>
    Private Function Del() As Boolean
        Dim ArrPara As String() = {"@MRowID"}
        Dim ArrVal As Object() = {lblMRowID.Text}

        Dim r As Boolean = False
        Dim _currentPos As Integer = bds.Position
        If JS_fExecuteNonQuery("IV_spTransferItem_Del", ArrPara, ArrVal, True) Then
            r = True
            bds.RemoveAt(_currentPos)
            ' Commits the removal so the row does not linger in _dt as a pending deletion.
            _dt.AcceptChanges()
            LockEdit()
            If _currentPos = bds.Count Then
                bds.Position = _currentPos - 1
            ElseIf _currentPos > 0 Then
                bds.Position = _currentPos
            End If
        End If

        Return r
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        If (Not JS_ActionBar1.EditEnable) Then Exit Sub

        ' Status 3 is set before LoadDetail, so the stamp captured there is the one BefSave checks
        ' for this edit.
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        ' When the date check returns True the date stays editable and takes focus; otherwise the
        ' date is disabled and focus goes to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each of the three header checks is evaluated into its own variable before they are combined,
    ''' so every failing field is flagged in one pass. On a header or date failure, the first tab of
    ''' SuperTabControl2 is shown.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        Dim b1 As Boolean = JS_fErrorPro(txtMemoVN, Status, "")
        Dim b2 As Boolean = JS_fErrorPro(cmbProfileID, Status, "")
        Dim b3 As Boolean = JS_fErrorPro(cmbBranchID, Status, "")
        If b1 OrElse b2 OrElse b3 Then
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
    ''' An empty grid passes immediately. Rows without an ItemID are skipped, and each other row
    ''' adds its source side (the "1" columns) with its quantities to the list. The list is then
    ''' tied to the session, branch, header ID and data flag, and Del, Save and BalCheck run in that
    ''' order. A False from BalCheck fails the save.
    ''' </summary>
    Private Function CheckItemBal() As Boolean
        Dim r As Boolean = True
        If dgvDetail.RowCount <= 0 Then Return r

        Dim objItemList As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                objItemList.InvAcctID = .Item("InvAcctID1", i).Value
                objItemList.StoreID = .Item("StoreID1", i).Value
                objItemList.LocationID = JS_fIsNull(.Item("LocationID1", i).Value, "")
                objItemList.ItemID = .Item("ItemID", i).Value
                objItemList.ColorID = .Item("ColorID", i).Value
                objItemList.ItemSize = .Item("ItemSize", i).Value
                objItemList.InvQty = .Item("InvQty", i).Value
                objItemList.VolQty = .Item("VolQty", i).Value
                objItemList.RowAdd()
            Next
        End With

        With objItemList
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = nudiData.Value

            .Del()
            .Save()
            If Not .BalCheck() Then r = False
        End With

        Return r
    End Function

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure: header, non-empty detail,
    ''' required cells, permission for source then destination store, item balance, then the
    ''' edit-mode stamp.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False

        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        If Not RequiredCell() Then Return False

        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID1") Then Return False
        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID2") Then Return False

        If Not CheckItemBal() Then Return False

        If Status = 3 Then
            'Kiểm tra tính đồng bộ của dữ liệu
            Dim strStamp As String
            _Stamp.MRowID = lblMRowID.Text
            strStamp = _Stamp.StampGet()
            ' Any difference between the stamp read at load and the current one blocks the save.
            ' The user must reload and redo the edit.
            If Not (String.Compare(strStamp, lblStampID.Text) = 0) Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function

    Private Function RequiredCell() As Boolean
        With dgvDetail
            Dim r As Boolean = True
            ' Old cell errors are cleared first, so only problems from this pass remain visible.
            .ErrorClear()
            For _i As Integer = 0 To .RowCount - 1
                ' Only the last row may be blank. A blank ItemID on any earlier row is flagged
                ' below, and every check on a row runs, so all its errors are marked and their
                ' columns shown.
                If JS_fIsNull(.Item("ItemID", _i).Value, "").Equals("") AndAlso _
                    _i = .RowCount - 1 Then
                    'Bỏ qua dòng trống cuối cùng
                Else
                    If JS_fIsNull(.Item("ItemID", _i).Value, "").Equals("") Then
                        .Item("ItemID", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ItemID").Visible = True
                        r = False
                    End If

                    If JS_fIsNull(.Item("StoreID1", _i).Value, "").Equals("") Then
                        .Item("StoreID1", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("StoreID1").Visible = True
                        r = False
                    End If
                    If JS_fIsNull(.Item("StoreID2", _i).Value, "").Equals("") Then
                        .Item("StoreID2", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("StoreID2").Visible = True
                        r = False
                    End If

                    ' Source and destination may share a store only if their locations differ. For
                    ' example, stores A and A with both locations empty fail, while stores A and A
                    ' with locations L1 and L2 pass.
                    If JS_fIsNull(.Item("StoreID1", _i).Value, "").Equals(
                                        JS_fIsNull(.Item("StoreID2", _i).Value, "")) _
                       AndAlso JS_fIsNull(.Item("LocationID1", _i).Value, "").Equals(
                                        JS_fIsNull(.Item("LocationID2", _i).Value, "")) Then
                        .Item("StoreID1", _i).ErrorText = "Kho xuất và kho nhập phải khác nhau."
                        .Item("StoreID2", _i).ErrorText = "Kho xuất và kho nhập phải khác nhau."
                        .Columns("StoreID1").Visible = True
                        .Columns("StoreID2").Visible = True
                        r = False
                    End If

                    If .Item("Factor", _i).Value <= 0 Then
                        .Item("Factor", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("Factor").Visible = True
                        r = False
                    End If
                    ' A factor of 1 is rejected when the units differ, so a real conversion factor
                    ' must be entered. When the units are the same, 1 is accepted.
                    If .Item("Factor", _i).Value = 1 AndAlso Not IsSameUM(_i) Then
                        .Item("Factor", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("Factor").Visible = True
                        r = False
                    End If

                    If JS_fC01(.Item("IsColor", _i).Value) = 1 Then
                        If JS_fIsNull(.Item("ColorID", _i).Value, "").Equals("") Then
                            .Item("ColorID", _i).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("ColorID").Visible = True
                            r = False
                        End If
                    End If

                    If JS_fC01(.Item("IsSize", _i).Value) = 1 Then
                        If .Item("ItemSize", _i).Value = 0 Then
                            .Item("ItemSize", _i).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("ItemSize").Visible = True
                            r = False
                        End If
                    End If

                    If JS_fIsNull(.Item("InvAcctID1", _i).Value, "").Equals("") Then
                        .Item("InvAcctID1", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvAcctID1").Visible = True
                        r = False
                    End If

                    If JS_fIsNull(.Item("InvAcctID2", _i).Value, "").Equals("") Then
                        .Item("InvAcctID2", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvAcctID2").Visible = True
                        r = False
                    End If


                    If .Item("InvQty", _i).Value = 0 Then
                        .Item("InvQty", _i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvQty").Visible = True
                        r = False
                    End If

                    ' Besides checking, validation also changes data here. When the units are the
                    ' same and InvQty differs from VolQty, QtyCalc recomputes from InvQty.
                    If .Item("InvQty", _i).Value <> .Item("VolQty", _i).Value AndAlso _
                        IsSameUM(_i) Then QtyCalc("InvQty", _i)

                End If
            Next

            Return r
        End With
    End Function

End Class
