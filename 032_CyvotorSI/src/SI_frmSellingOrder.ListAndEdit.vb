' Backs the list and edit side of the selling-order form. Find fills the header grid through a
' session-scoped stored procedure, and LoadDetail fills the detail grid for the current MRowID and
' records its stamp. Add, copy and edit put the form into status 2 or 3 and reset header controls
' before reloading details. BefSave runs BefDetail's header checks, then detail checks, and in
' edit status compares the stored stamp with the database to refuse saving a record changed since
' it was loaded. LockCell and LockEntry decide which cells and actions stay editable after each
' load or delete.
Partial Public Class SI_frmSellingOrder
    Inherits Cyvotor.Libs.JS_Form

#Region "Variables"
#End Region

#Region "Grid event"
    ''' <summary>
    ''' Acts only on a right-click over a real cell in the DocumentID or CusObjectID column; clicks
    ''' on headers (index -1), with the left button, or with no current cell do nothing.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then
            Exit Sub
        End If
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim _FieldName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _FieldName
            ' Both columns share the same launch settings, taken from the clicked cell's value and
            ' the header date; only the target module and menu differ.
            Case "DocumentID", "CusObjectID"
                Dim _MenuRun As New Libs.JS_MenuRun
                With _MenuRun
                    .SessionID = RowID
                    .RowID = lblMRowID.Text
                    .EntryID = CStr(dgvList.Item(_FieldName, e.RowIndex).Value)
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                    .IsChecked = chkIsParentSO.Checked
                End With
                Select Case _FieldName
                    Case "DocumentID"
                        ' For DocumentID, collects the MRowID of every selected DocumentID cell
                        ' under this form's session and saves the list before the target opens, so
                        ' a multi-row selection is passed along as a set.
                        Dim _AP_DocumentList As New ALL.AP_DocumentList
                        _AP_DocumentList.SessionID = RowID
                        With dgvList
                            For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                                If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                                    _AP_DocumentList.RowAdd(CStr(.Item("MRowID", .SelectedCells(i).RowIndex).Value))
                                End If
                            Next
                        End With
                        _AP_DocumentList.Save()
                        With _MenuRun
                            .ModuleID = "SI"
                            .MenuID = "SO"
                        End With
                    Case "CusObjectID"
                        With _MenuRun
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                ALL.MenuAll.JS_MenuFR(_MenuRun)
        End Select
    End Sub

    ''' <summary>
    ''' Repaints each row's back colour from its iSODue value, but only when the colour flag on _SI
    ''' is on. Values 1–5, 8 and 9 each get their own colour; 3 and any other value (for example 6,
    ''' 7 or null) give white.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        If _SI.IsColorSO = False Then
            Exit Sub
        End If
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Dim _iSODue As Object = .Item("iSODue", e.RowIndex).Value
            If _iSODue = 1 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf _iSODue = 2 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf _iSODue = 3 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            ElseIf _iSODue = 4 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf _iSODue = 5 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
            ElseIf _iSODue = 8 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
            ElseIf _iSODue = 9 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
            Else
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End With
    End Sub
#End Region

#Region "Private function"
    ''' <summary>
    ''' Registers the branch filter for this session with Save12 before querying; if that fails the
    ''' method exits with lblMRowID already cleared and the grid still showing its previous rows.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim _Session As New Libs.JS_Session
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        Dim _Parameters As String() = New String(3) {"@SessionID", "@Where1", "@Where2", _
                                                     "@OutputName"}
        Dim _ParamValues As Object() = New Object(3) {RowID, _Where1, _Where2, _
                                                      Libs.Common.JS_OutputName}
        ' The session ID, both filter strings and the common output name go to the stored
        ' procedure, and the returned table becomes the single binding source shared by the action
        ' bar and the list grid.
        _dt = Libs.Data.JS_fReturnDataTable("SI_spSellingOrder_Find", _Parameters, _ParamValues, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' Loads detail rows for the given MRowID and this TransID, then takes a fresh stamp for the
    ''' header in lblMRowID. BefSave later compares this stamp with the database, so it must be read
    ''' here, at load time.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim _Parameters As String() = New String(1) {"@MRowID", "@TransID"}
        Dim _ParamValues As Object() = New Object(1) {_MRowID, TransID}
        _dtD = Libs.Data.JS_fReturnDataTable("SI_spSellingOrderDetail_Load", _Parameters, _ParamValues, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD

        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()

        LockCell()
    End Sub
    ''' <summary>
    ''' Applies the per-row lock to every detail row; called after each detail load and before
    ''' delete.
    ''' </summary>
    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' A row with iLock 0 lets its ItemID, ColorID and ItemSize cells follow the row's own ReadOnly
    ''' state. Any other value locks those three cells, tags the row "Locked" and turns off delete;
    ''' nothing here turns delete back on. Factor is read-only when the row has a fixed factor or
    ''' IsSameUM reports true for it.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            If .Item("iLock", _Row).Value = 0 Then
                .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("ItemID", _Row).ReadOnly = True
                .Item("ColorID", _Row).ReadOnly = True
                .Item("ItemSize", _Row).ReadOnly = True
                .Rows(_Row).Tag = "Locked"
                JS_ActionBar1.DelEnable = False
            End If
            .Item("Factor", _Row).ReadOnly = CBool(.Item("IsFixedFactor", _Row).Value) OrElse CBool(IsSameUM(_Row))
        End With
    End Sub

    ''' <summary>
    ''' Builds a three-item context menu for the detail grid; each item's Tag ("IVB", "PNC", "PNO")
    ''' is the key mnu_Click switches on.
    ''' </summary>
    Private Sub MenuAdd()
        Dim mnuContextMenu As New System.Windows.Forms.ContextMenuStrip
        Dim mnuItem As ToolStripMenuItem
        For i As Integer = 1 To 3
            mnuItem = New System.Windows.Forms.ToolStripMenuItem
            Select Case i
                Case 1
                    mnuItem.Image = My.Resources.Add
                    mnuItem.Text = "Kiểm tra số dư tồn kho"
                    mnuItem.Tag = "IVB"
                Case 2
                    mnuItem.Image = My.Resources.Tag
                    mnuItem.Text = "Kiểm tra Định mức"
                    mnuItem.Tag = "PNC"
                Case 3
                    mnuItem.Image = My.Resources.Tag
                    mnuItem.Text = "Mở xem Định mức"
                    mnuItem.Tag = "PNO"
            End Select
            AddHandler mnuItem.Click, AddressOf mnu_Click
            mnuContextMenu.Items.Add(mnuItem)
        Next
        dgvDetail.Menu(mnuContextMenu)
        dgvDetail.IsUsedID = False
    End Sub

    ''' <summary>
    ''' PNC runs the BOM check over the whole detail grid using the three key column names. PNO
    ''' opens the PM/PN screen for the current detail row's item, colour and size, so it needs a
    ''' current cell.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "IVB"
                btnIVB_Click(btnIVB, e)
            Case "PNC"
                Dim _BOMCheck As New ALL.PM_BOMCheck
                With _BOMCheck
                    .Grid = dgvDetail
                    .FItemID = "ItemID"
                    .FColorID = "ColorID"
                    .FItemSize = "ItemSize"
                    .Check()
                End With
            Case "PNO"
                Dim _MenuRun As New Libs.JS_MenuRun
                With _MenuRun
                    .ModuleID = "PM"
                    .MenuID = "PN"
                    .ItemID = CStr(dgvDetail.Item("ItemID", dgvDetail.CurrentCell.RowIndex).Value)
                    .ColorID = CStr(dgvDetail.Item("ColorID", dgvDetail.CurrentCell.RowIndex).Value)
                    .ItemSize1 = CInt(dgvDetail.Item("ItemSize", dgvDetail.CurrentCell.RowIndex).Value)
                    .IsThrilldown = True
                End With
                ALL.MenuAll.JS_TransOpen(_MenuRun)
        End Select
    End Sub
#End Region

#Region "Event Action"
    ''' <summary>
    ''' Appends a blank header row and moves the binding position to it. JS_fViewIndex locates the
    ''' row in the binding source's view, whose order can differ from the table's. The form then
    ''' gets status 2, a new MRowID and default values.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = Libs.Funs.JS_NewID
        cldDocumentDate.Value = Today
        cldDevPODate.Value = Today
        cmbBranchID.Text = Libs.Common.JS_BranchID
        nudiSOType.Value = 0
        nudiStatus.Value = 0
        ' Approval starts at 1 when the transaction uses approval, otherwise 2.
        nudiApp.Value = IIf(_Trans.IsApp = True, 1, 2)
        chkIsBorrow.Checked = True
        chkIsParentSO.Checked = False
        lblSQID.Text = ""
        lblSOID.Text = ""

        cmbProfileID.SelectedIndex = -1
        ' A profile is chosen automatically only when exactly one exists; otherwise the selection
        ' stays empty.
        If cmbProfileID.ItemCount = 1 Then
            cmbProfileID.SelectedIndex = 0
        End If

        If txtDocumentID.Enabled = True Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' Loading details with the brand-new MRowID gives an empty detail grid bound to the new
        ' header.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                ' Copy needs a current row that is not deleted. It copies every column by index,
                ' then overwrites the ID, dates, branch, status, approval and borrow fields so the
                ' copy starts as a new unsaved order.
                If _dt.Rows.Count <= 0 Then Exit Sub
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                Dim _Row As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    _Row.Item(i) = CType(bds.Current, DataRowView).Row.Item(i)
                Next
                _dt.Rows.Add(_Row)
                bds.Position = Libs.JS_fViewIndex(bds, _Row)
                JS_ActionBar1.Status = 2
                lblMRowID.Text = Libs.Funs.JS_NewID
                cldDocumentDate.Value = Today
                cldDevPODate.Value = Today
                cmbBranchID.Text = Libs.Common.JS_BranchID
                nudiStatus.Value = 0
                nudiApp.Value = IIf(_Trans.IsApp = True, 1, 2)
                chkIsBorrow.Checked = cmbCusObjectID.ColValue("IsBorrow")
                nudBorrowAmt.Value = 0
                cmbBorrowID.Text = ""
                txtBorrowNotes.Text = ""

                ' The detail rows are duplicated in place through JS_sDataCopy, using the "RowID"
                ' column.
                Libs.Subs.JS_sDataCopy(_dtD, "RowID")
                txtDocumentID.Focus()
            Case "Email"
                ' The report filter is TransID plus ".%", handed to the mail dialog through the
                ' shared MenuRun.
                MenuRun.ReportID = TransID & ".%"
                MenuRun.TransID = TransID
                Dim _UT_frmAutoMail As New ALL.UT_frmAutoMail
                With _UT_frmAutoMail
                    .TransID = TransID
                    .MenuRun = MenuRun
                    .ShowDialog(Me)
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Re-evaluates entry and cell locks before delete, so a locked detail row can disable delete
    ''' first.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        LockCell()
    End Sub

    ''' <summary>
    ''' The document number is read before Del, because removing the row moves the binding and
    ''' changes the text box.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _EntryID As String = txtDocumentID.Text
        If Del() Then
            Libs.Subs.JS_sAuditLog(MenuID, "Delete", _EntryID, 0)
        End If
    End Sub

    ''' <summary>
    ''' Deletes on the server first and touches local rows only on success. Binding position after
    ''' removal: with 5 rows and position 4 (the last), Count becomes 4, so position moves to 3;
    ''' with position 2 it stays at 2, now the next row; with position 0 it is left unchanged.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim _pos As Integer = bds.Position
        If Libs.Data.JS_fExecuteNonQuery("SI_spSellingOrder_Del", {"@MRowID"}, {lblMRowID.Text}, True) Then
            Del = True
            bds.RemoveAt(_pos)
            _dt.AcceptChanges()
            LockEdit()
            If _pos = bds.Count Then
                bds.Position = _pos - 1
            ElseIf _pos > 0 Then
                bds.Position = _pos
            End If
        End If
    End Function

    ''' <summary>
    ''' Edit stops after LockEntry if editing is not allowed. Otherwise it sets status 3, the one
    ''' BefSave checks the stamp for, and reloads details so the stamp is current.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        ' Without transaction approval, approval is forced to 2; with it, the current value is
        ' kept.
        nudiApp.Value = IIf(_Trans.IsApp = True, nudiApp.Value, 2)
        ' When the document date is locked, focus goes back to the date and it stays enabled so it
        ' can be changed. Otherwise the date is frozen for this edit.
        If Libs.Common.AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Exit Sub
        End If
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub
#End Region

#Region "Validate Save"
    Private Function BefDetail() As Boolean
        Libs.Common.AP_Err.Clear()
        ' All seven field checks run before any result is tested, so each invalid control gets its
        ' error mark in one pass, not just the first.
        Dim _IsError1 As Boolean = Libs.Funs.JS_fErrorPro(nudOrglRate, Status, "")
        Dim _IsError2 As Boolean = Libs.Funs.JS_fErrorPro(cmbOrglID, Status, "")
        Dim _IsError3 As Boolean = Libs.Funs.JS_fErrorPro(txtMemoVN, Status, "")
        Dim _IsError4 As Boolean = Libs.Funs.JS_fErrorPro(cmbCusObjectID, Status, "")
        Dim _IsError5 As Boolean = Libs.Funs.JS_fErrorPro(cmbInvObjectID, Status, "")

        Dim _IsError6 As Boolean = Libs.Funs.JS_fErrorPro(cmbProfileID, Status, "")
        Dim _IsError7 As Boolean = Libs.Funs.JS_fErrorPro(cmbBranchID, Status, "")
        If _IsError1 OrElse _IsError2 OrElse _IsError3 OrElse _IsError4 OrElse _IsError5 OrElse _IsError6 OrElse _IsError7 Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If Not Libs.Funs.JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If Not ControlRequire() Then
            Return False
        End If

        ' An order with a value in lblSOID cannot also be flagged as a parent order.
        If Not lblSOID.Text.Equals("") AndAlso chkIsParentSO.Checked = True Then
            Libs.Common.AP_Err.SetError(chkIsParentSO, "Đơn hàng này là Đơn hàng con, không được Tick ô này.")
            Return False
        End If

        ' The parent-order flag is accepted only when nudiSOType is 2.
        If chkIsParentSO.Checked = True AndAlso nudiSOType.Value <> 2 Then
            Libs.Common.AP_Err.SetError(chkIsParentSO, "Chỉ có Đơn hàng SX tồn kho mới được tick Đơn hàng Tổng.")
            Return False
        End If

        Return True
    End Function

    Private Function BefSave() As Boolean
        ' Stops any running calculation before checks; detail edits are committed locally before
        ' counting rows.
        _IsCalculating = False
        If Not BefDetail() Then Return False
        _dtD.AcceptChanges()
        If dgvDetail.RowCount <= 0 Then
            Libs.Subs.JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        If Not RequiredCell() Then Return False
        If Not Libs.Funs.JS_fCheckStoreAllow(dgvDetail, "StoreID") Then Return False
        ' Only in edit status, the stamp stored at LoadDetail is compared with the database's
        ' current stamp; any difference blocks the save so another user's changes are not
        ' overwritten.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim _StampDB As String = _Stamp.StampGet()
            If (String.Compare(_StampDB, lblStampID.Text) <> 0) Then
                Libs.Subs.JS_sErrShow("Đơn hàng này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & _
                                 vbCrLf & _
                                 "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & _
                                 vbCrLf & _
                                 "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
#End Region

End Class
