' Handles the list, search and action-bar events of a stock transfer-export form, and checks
' whether a document may be changed or saved. A search saves a session keyed by RowID, runs the
' find procedure and binds the result through bds to both the action bar and the list grid.
' Choosing a document loads its detail lines and records an update stamp. The add, copy, edit and
' delete handlers move the action bar between status 2 (new) and status 3 (edit). Before edit or
' delete, the lock state is re-read from the entry object and from linked transfer-import
' documents. Saving is guarded by BefSave, which runs header, detail, store, stock-balance and
' stamp checks in order.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common

Partial Public Class IV_frmTransferExport
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' If the transaction has approval levels (iAppS &gt; 0), the approval log dialog is opened and
    ''' nudiApp takes the status it holds when it closes. Otherwise the entry is updated straight to
    ''' _iApp, and the spinner changes only if that update returns True.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        'Tự đông duyệt nếu không có nhiều cấp
        If _Trans.iAppS > 0 Then
            Dim FS = New Cyvotor.ALL.AP_frmApprovedLog
            With FS
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = CStr(txtDocumentID.Text)
                .iAppStatus = CByte(nudiApp.Value)
                .Amount = 0
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' by hand.
            FS.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' The action status and menu rights are set first, and then the entry is loaded. The loaded
    ''' status, approval level and the CanDel/CanEdit flags are copied into the spinners and the
    ''' action bar, so later checks of EditEnable see the current state of the stored record.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the procedure finds transfer-import documents linked to this export. In
    ''' that case edit and delete are switched off and the linked documents are listed. The callers
    ''' ignore the return value and rely on the EditEnable side effect instead.
    ''' </summary>
    Private Function LockStatus() As Boolean
        LockStatus = False
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("IV_spTransferItem_Locked", New String() {"@MRowID", "@TransID"}, New Object() {lblMRowID.Text, TransID}, True)
        If dt.Rows.Count > 0 Then
            'Khoa nut sua, xoa
            LockStatus = True
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
            JS_sErrorList(dt, "Anh/Chị không thể sửa/xóa chứng từ này được, vì đã lập phiếu nhập điều chuyển.." & ControlChars.CrLf & _
                              "Danh sách phiếu nhập điều chuyển kho liên quan đến phiếu xuất điều chuyển này.")
        End If
    End Function

    Private Sub dgvList_AdvMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        ' The advanced-find dialog is keyed by MenuID. On OK, its where clause is passed as the
        ' second filter, next to the grid's own filter.
        Dim FS As New Cyvotor.ALL.JS_frmAdvFind
        With FS
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        FS.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Me.Find(dgvList.SQLWhere, "")
    End Sub


    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right-click on a real cell in the DocumentID or ObjectID column opens a context menu.
    ''' Header clicks, where the index is -1, and other buttons return early.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Return
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
        If e.Button <> Windows.Forms.MouseButtons.Right Then Return

        Dim sName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case sName
            Case "DocumentID", "ObjectID"

                Dim TagMenu As New JS_MenuRun
                Dim _Row As DataRowView = CType(Me.dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)
                With TagMenu
                    .RowID = _Row("MRowID").ToString                    'Truong MasterRowID
                    .EntryID = CStr(Me.dgvList.Item(sName, e.RowIndex).Value)         'Essential field, you must provide and reserve
                    ' Both bounds are the row's document date, so the menu's date range is that
                    ' single day.
                    .Date1 = CDate(_Row("DocumentDate"))
                    .Date2 = CDate(_Row("DocumentDate"))
                    .CanPrt = Me.CanPrt
                    .Position = MousePosition
                End With
                ' DocumentID cells open the IV/IT menu for the document, and ObjectID cells open
                ' the DM/OBJ menu for the object.
                Select Case sName
                    Case "DocumentID"
                        With TagMenu
                            .ModuleID = "IV"
                            .MenuID = "IT"
                        End With
                    Case "ObjectID"
                        With TagMenu
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Cyvotor.ALL.MenuAll.JS_MenuFR(TagMenu)
        End Select
    End Sub

#Region "Finding"

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        'Load session cho Liet Ke trong SQL
        Dim FS As New Cyvotor.Libs.JS_Session
        With FS
            .CFID = "BranchID"
            .SessionID = RowID
            .iAllow = 1
            .CodeID = "%"
            If Not .Save12() Then Return
        End With

        ' The current master ID is cleared, so nothing refers to a document from the previous
        ' result until a row is chosen again.
        lblMRowID.Text = ""

        Dim sSQLName() As String = New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim sValue() As Object = New Object() {RowID, _Where1, _Where2, JS_OutputName}
        _dt = JS_fReturnDataTable("IV_spTransferItem_Find", sSQLName, sValue, True)

        'Binding du lieu cho luoi danh sach
        Me.bds.DataSource = Me._dt
        ' The bar and the grid share one BindingSource, so moving in either keeps the same current
        ' row.
        Me.JS_ActionBar1.BindingBar = Me.bds
        Me.dgvList.DataSource = Me.bds

        LockEdit()
    End Sub

    ''' <summary>
    ''' After the detail rows load, a stamp for the current master is kept in lblStampID. In edit
    ''' mode, BefSave reads the stamp again and refuses to save if it differs. The stamp uses
    ''' lblMRowID, not _MRowID, so callers pass lblMRowID.Text.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        'Chi tiet mat hang thay doi
        Me._dtD = JS_fReturnDataTable("IV_spTransferItemDetail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, TransID}, True)
        dgvDetail.DataSource = Me._dtD

        '-- Khoi tao du lieu kiem tra update--
        Me._Stamp.MRowID = Me.lblMRowID.Text
        Me.lblStampID.Text = Me._Stamp.StampGet()

        LockCell()
    End Sub

    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Cell locking for one detail row. If the document status is above 0, the key, store, quantity
    ''' and account cells become read-only, the row is tagged Locked and delete is turned off. Edit
    ''' then stays on only with CanEdit, CanRL and Status &lt;= 1.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            If nudiStatus.Value > 0 Then
                For i As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(i).Name
                        Case "ItemID", "ColorID", "ItemSize", "StoreID1", "StoreID2", "LocationID1", "LocationID2",
                            "Factor", "InvQty", "VolQty", "InvAcctID1", "InvAcctID2"
                            .Item(i, _Row).ReadOnly = True
                    End Select
                Next

                'Trang thai da duyet khong duoc xoa
                .Rows(_Row).Tag = "Locked"
                JS_ActionBar1.DelEnable = False
                JS_ActionBar1.EditEnable = CanEdit AndAlso CanRL AndAlso Status <= 1              '1 : Thương mại
            Else
                ' Example: status 0, iLock 0 and lblIRSMRowID "X". The condition fails, so the
                ' item, color and size cells are locked and delete is turned off. The row is not
                ' tagged Locked, because iLock is not above 0.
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
                    JS_ActionBar1.EditEnable = CanEdit AndAlso CanRL AndAlso Status <= 1              '1 : Thương mại
                End If
            End If

            ' Factor is read-only when the row has a fixed factor or when IsSameUM is true for the
            ' row, whatever branch ran above.
            .Item("Factor", _Row).ReadOnly = CBool(.Item("IsFixedFactor", _Row).Value) OrElse IsSameUM(_Row)
        End With
    End Sub

#End Region

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new row may not be last in a sorted view, so its view index is found with
        ' JS_fViewIndex before bds moves to it.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        ' A transaction that needs approval starts at level 1, and one that does not starts at
        ' level 2.
        nudiApp.Value = CDec(IIf(_Trans.IsApp, 1, 2))
        chkIsFixedCost.Checked = False
        nudInvValue.Value = 0
        cmbProfileID.SelectedIndex = -1
        ' When there is only one profile, it is selected for the user.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        ' Focus goes to the document number only if that field is editable, and otherwise to the
        ' date.
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' The detail is loaded with the new ID, and the stamp is taken for it.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1

                ' The tab switch happens before these guards, so with no rows, or with a deleted
                ' current row, only the tab changes.
                If _dt.Rows.Count <= 0 Then Return
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Return

                ' Every column of the current master row is copied into a new row. The header
                ' fields for a new document (ID, status, data flag, date) are then reset below.
                Dim dr As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    dr(i) = CType(bds.Current, DataRowView).Row(i)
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

                'Detail
                JS_sDataCopy(_dtD, "RowID")
                For i As Integer = 0 To _dtD.Rows.Count - 1
                    _dtD.Rows(i)("SOMRowID") = ""
                    _dtD.Rows(i)("PPMRowID") = ""
                    _dtD.Rows(i)("PMMRowID") = ""
                    _dtD.Rows(i)("PMFRowID") = ""
                Next

            Case "GJ"
                Print("GJ")
        End Select
    End Sub

    ''' <summary>
    ''' The lock state is refreshed just before a delete, so the delete button reflects the current
    ''' stored state and linked import documents.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        LockStatus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is read before the delete, because once the row is removed the bound
        ' textbox shows another row.
        Dim DocumentID As String = CStr(txtDocumentID.Text)
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", DocumentID, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' The position is saved before the delete so the next row can be chosen. Example with 5 rows:
    ''' deleting index 4 leaves 4 rows, and i equals the count, so the position goes to 3. Deleting
    ''' index 2 keeps position 2, which now holds the next row. Deleting index 0 with rows left
    ''' matches neither branch.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim sSQLName() As String = New String() {"@MRowID"}
        Dim sValue() As Object = New Object() {lblMRowID.Text}
        Dim i As Integer = bds.Position
        If JS_fExecuteNonQuery("IV_spTransferItem_Del", sSQLName, sValue, True) Then
            Del = True
            bds.RemoveAt(i)
            _dt.AcceptChanges()
            'Xoa xong 1 row
            If i = bds.Count Then             'Nếu Xóa dấu cuối
                bds.Position = i - 1
            ElseIf i > 0 Then                'Xóa dấu giữa
                bds.Position = i
            End If
        End If
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        '-- Check trang tha (Than -  1 trong 2 trung la thoat)
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        LockStatus()

        ' EditEnable reflects both LockEntry and LockStatus. If either has switched it off, edit
        ' mode is not entered.
        If Not JS_ActionBar1.EditEnable Then Return
        JS_ActionBar1.Status = 3
        ' The detail is reloaded on entering edit mode, so the stamp matches the moment editing
        ' began.
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = CDec(IIf(_Trans.IsApp, 1, 2))

        '-- Kiem tra hop le khoa so cai
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()

        ' Or, not OrElse, is used here, so all five checks run and each can flag its control, not
        ' only the first one that fails.
        If JS_fErrorPro(cmbITBranchID, Status, "") Or _
            JS_fErrorPro(txtMemoVN, Status, "") Or _
            JS_fErrorPro(cmbObjectID, Status, "") Or _
            JS_fErrorPro(cmbProfileID, Status, "") Or _
            JS_fErrorPro(cmbBranchID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        ' A receiving branch equal to the issuing branch always gets an error marker. It blocks
        ' the save only when _IV.IsAllowTE is false, and otherwise validation goes on.
        If cmbBranchID.Text.Equals(cmbITBranchID.Text) Then
            AP_Err.SetError(cmbITBranchID, "Chi nhánh nhận hàng GIỐNG chi nhánh xuất.")
            cmbITBranchID.Focus()
            SuperTabControl2.SelectedTabIndex = 0
            If Not _IV.IsAllowTE Then Return False
        End If

        '-- Kiem tra hop le ngay chung tu--
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If Not ControlRequire() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The issue-side lines (account 1, store 1, location 1) are written to a session list and
    ''' checked for stock. Lines with no ItemID are skipped, and an empty grid passes at once.
    ''' </summary>
    Private Function CheckItemBal() As Boolean
        CheckItemBal = True
        If dgvDetail.RowCount <= 0 Then Return True

        Dim iCls As New Cyvotor.ALL.AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If Funs.JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                iCls.InvAcctID = CStr(.Item("InvAcctID1", i).Value)
                iCls.StoreID = CStr(.Item("StoreID1", i).Value)
                iCls.LocationID = CStr(JS_fIsNull(.Item("LocationID1", i).Value, ""))
                iCls.ItemID = CStr(.Item("ItemID", i).Value)
                iCls.ColorID = CStr(.Item("ColorID", i).Value)
                iCls.ItemSize = CInt(.Item("ItemSize", i).Value)
                iCls.InvQty = CDec(.Item("InvQty", i).Value)
                iCls.VolQty = CDec(.Item("VolQty", i).Value)
                iCls.RowAdd()
            Next
        End With
        With iCls
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = CByte(nudiData.Value)
            ' Del runs before Save, so lines left in this session from an earlier check do not add
            ' to the quantities checked now.
            .Del()
            .Save()
            If Not .BalCheck() Then CheckItemBal = False
        End With
    End Function

    ''' <summary>
    ''' The checks run in a fixed order: header and date, at least one line, required cells,
    ''' permission for both stores, stock balance, and, in edit mode only, the stamp. The first
    ''' failure stops the save.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        If Not RequiredCell() Then Return False

        '-- Kiem tra tinh hop le cua kho--
        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID1") Then Return False
        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID2") Then Return False

        '-- Kiem tra chung tu da thay doi--
        If Not CheckItemBal() Then Return False
        If Status = 3 Then
            Me._Stamp.MRowID = Me.lblMRowID.Text
            Dim StampID As String = Me._Stamp.StampGet()
            ' Any difference between the stamp read now and the one taken at load means the
            ' document changed in storage while it was being edited, so the save is refused.
            If String.Compare(StampID, Me.lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & ControlChars.CrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & ControlChars.CrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function

    Private Function IsInvDup() As Boolean
        ' An invoice number of 0 means no invoice, so it cannot be a duplicate.
        If CDec(nudInvValue.Value) = 0 Then Return False

        ' When an invoice number is given, the form and series are required. If either is missing,
        ' True is returned so the caller stops as it would for a duplicate.
        If JS_fErrorPro(txtInvForm, 2, "") Or _
            JS_fErrorPro(txtInvSeri, 2, "") Then Return True

        Dim dt As New DataTable
        dt = JS_fReturnDataTable("IV_spTransferItem_Inv", New String() {"@MRowID", "@InvForm", "@InvSeri", "@InvValue"}, _
                                                          New Object() {lblMRowID.Text, txtInvForm.Text, txtInvSeri.Text, nudInvValue.Value}, True)
        ' Any row returned for this form, series and number counts as a duplicate. The error is
        ' placed on the number, and the invoice tab is shown.
        If dt.Rows.Count > 0 Then
            AP_Err.SetError(nudInvValue, "Số hóa đơn bị trùng.")
            SuperTabControl2.SelectedTabIndex = 1
            Return True
        End If

        Return False
    End Function

End Class
