' Lists liquidation documents returned by a stored procedure into a binding source that the grid
' and action bar share, loads the detail rows and change stamp of the selected document, and
' drives the add, edit and delete actions. Status buttons update flags through _Entry, and every
' such change ends in LockEntry, which reloads the entry and resets the edit and delete
' permissions. Saving is guarded by a chain of checks: BefSave calls BefDetail, then checks the
' grid rows and the required sub-accounts. It finally compares the stamp that LoadDetail captured,
' so LoadDetail must run before an edit is saved.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Partial Public Class FA_frmLiquidation
    Inherits JS_Form
#Region "Khai bao bien"
    'Khai bao DataTable chua noi dung Form
#End Region

    ''' <summary>
    ''' Builds the status-button tab bound to _Entry. ItemClick and ExpandChange both go to the same
    ''' handler, so expanding the button also reaches the LockEntry refresh at the end of that
    ''' handler, even though no case matches.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The Tag is read late-bound. The first argument of Update picks what changes: 1 is
        ' mirrored into cmbiApp, 2 into the row's IsClosed cell and 3 into its IsLocked cell. Each
        ' change is applied only when Update reports success, so the list matches without a
        ' requery.
        Select Case sender.Tag
            Case "AP"
                If _Entry.Update(1, 2) Then cmbiApp.SelectedValue = 2
            Case "RL"
                If _Entry.Update(1, 1) Then cmbiApp.SelectedValue = 1
            Case "CL"
                ' These branches read dgvList.CurrentRow.Index, so a grid row must be current.
                If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                ' Opens a modal dialog keyed by the current entry's row ID and document number,
                ' after switching to the entry tab.
                Dim frm As New JS_frmFileEmbedList
                With frm
                    .MenuID = Me.MenuID
                    .MenuAllow = Me.MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New UT_frmMessage
                With frm
                    .MenuID = Me.MenuID
                    .MenuAllow = Me.MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select

        ' Runs after every branch, including a tag that matches no case, so the flags shown always
        ' come from the freshly loaded entry.
        LockEntry()
    End Sub
    ''' <summary>
    ''' Reloads _Entry with the current Status and MenuAllow, then copies its iApp, CanDel and
    ''' CanEdit onto the form. A checked chkIsHadSV then disables both edit and delete regardless of
    ''' _Entry.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiApp.SelectedValue = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
        If chkIsHadSV.Checked Then JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False
    End Sub
    Private Sub chkIsHadSV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsHadSV.CheckedChanged
        ' Status is 2 while adding and 3 while editing, so toggling the box during data entry
        ' leaves the bar alone.
        If Status > 1 Then Exit Sub
        ' The whole colon-joined chain, including Exit Sub, runs only when the box is checked;
        ' otherwise permissions revert to _Entry's values.
        If chkIsHadSV.Checked Then JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False : Exit Sub
        JS_ActionBar1.DelEnable = _Entry.CanDel
        JS_ActionBar1.EditEnable = _Entry.CanEdit
    End Sub
#Region "Cac su kien"
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New JS_frmAdvFind
        With frm
            .SearchID = MenuID
            ' The grid's own filter and the dialog's filter are passed as two separate conditions.
            ' The dialog is disposed whatever result it returned.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        frm.Dispose()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        ' Acts only on a right-click over a real cell, not on a header, which has a negative
        ' index.
        If Not (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim _Column As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _Column
            Case "DocumentID", "ObjectID"
                Dim MI As New JS_MenuRun
                With MI
                    ' The cast assumes the grid is bound through bds to a DataTable, as Find sets
                    ' it up, so each row's bound item is a DataRowView.
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)("MRowID").ToString()
                    .EntryID = dgvList.Item(_Column, e.RowIndex).Value
                    ' Both date bounds are the document date, giving a one-day range.
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case _Column
                    Case "DocumentID"
                        With MI
                            .ModuleID = "SI"
                            .MenuID = "SO"
                        End With
                    Case "ObjectID"
                        With MI
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Call MenuAll.JS_MenuFR(MI)
        End Select
    End Sub
#End Region
#Region "Thu tuc"
    ''' <summary>
    ''' Saves a session record first; if Save12 fails, the list is not requeried at all. The query
    ''' result then replaces the source of bds, the action bar and the grid together. Detail is
    ''' reloaded only when the entry tab (index 1) is showing.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        ' Names and values are matched by position, so both arrays must keep the same order.
        Dim _FieldName() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _Value() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dt = JS_fReturnDataTable("FA_spLiquidation_Find", _FieldName, _Value, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("FA_spLiquidationDetail_Load", {"@MRowID"}, {_MRowID}, True)
        ' Clearing DataSource first forces the grid to rebind fully.
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        ' Captures the record's current stamp; BefSave compares against this value to detect
        ' changes made by others.
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region
#Region "Nut tac vu"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dt.Rows.Add()
        ' The new row's position is looked up in the view because a sorted or filtered view need
        ' not match the table's row order.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        '-----Gan gia tri thong qua JS_ActionBar1.Status ---
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today : cldDebtDate.Value = Today : cldInvDate.Value = Today
        nudInvValue.Value = 0
        cmbBranchID.Text = JS_BranchID
        ' Approval value is 1 when _Trans.IsApp is true, otherwise 2.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2) : cmbiData.SelectedValue = 1
        chkIsLocked.Checked = False
        'Chon Profile mac dinh
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        'Giao dien nguoi dung
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
        End If
        'Load chi tiet
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "GJ"
                Print("GJ")
            Case "Inv"
                Print("Inv")
        End Select
    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        ' After refreshing permissions, a true result from AP_fLockDebt also blocks deletion.
        If AP_fLockDebt(lblMRowID.Text) Then JS_ActionBar1.DelEnable = False
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is read before Del, because Del removes the row and moves the
        ' position, which changes the bound textbox.
        Dim _DocID As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub
    ''' <summary>
    ''' Deletes by MRowID, then removes the row from bds and commits _dt so it is not left pending
    ''' deletion. For example, with 5 rows, deleting position 4 leaves a count of 4, so the position
    ''' steps back to 3. Deleting position 2 keeps position 2, which is now the next row.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim _Para(0) As SqlClient.SqlParameter : _Para(0) = New SqlClient.SqlParameter
        _Para(0).ParameterName = "@MRowID" : _Para(0).Value = lblMRowID.Text
        Dim _Position As Integer = bds.Position
        If JS_fExecuteNonQuery("FA_spLiquidation_Del", _Para, True) Then
            Del = True
            bds.RemoveAt(_Position) : _dt.AcceptChanges()
            LockEdit()
            If _Position = bds.Count Then
                bds.Position = _Position - 1
            ElseIf _Position > 0 Then
                bds.Position = _Position
            End If
        End If
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Permissions are refreshed from stored data first, so the edit is refused if the entry no
        ' longer allows it.
        LockEntry() : If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = 3
        '-----Gan gia tri thong qua JS_ActionBar1.Status ---
        LoadDetail(lblMRowID.Text)
        'Giao dien nguoi dung
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False : cmbBranchID.Focus()
        End If
    End Sub
#End Region
#Region "Cac yêu cầu nhập liệu (Required)"
    Private Function BefDetail() As Boolean
        'Tab chung (hay nhom chung
        AP_Err.Clear()
        ' Or, unlike OrElse, evaluates every call, so all missing fields are flagged at once
        ' rather than stopping at the first one.
        If JS_fErrorPro(cmbDebtAcctID, Status, "") Or _
           JS_fErrorPro(cmbVATAcctID, Status, "") Or _
           JS_fErrorPro(nudOrglRate, Status, "") Or JS_fErrorPro(cmbOrglID, Status, "") Or _
           JS_fErrorPro(cmbiData, Status, "") Or JS_fErrorPro(txtMemoVN, Status, "") Or _
           JS_fErrorPro(cmbObjectID, Status, "") Or _
           JS_fErrorPro(cmbInvObjectID, Status, "") Or JS_fErrorPro(cmbProfileID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0 : Return False
        End If
        'Kiem tra hop le (xet gttri )
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False

        If Not ControlRequire() Then Return False

        Return True
    End Function
    Private Function BefSave() As Boolean
        'Tab chung (hay nhom chung
        If Not BefDetail() Then Exit Function
        'Kiem tra Info HD
        If _AP.IsInvVAT AndAlso CByte(cmbiData.Text) > 0 Then
            If JS_fErrorPro(txtInvSeri, Status, "") Or _
               JS_fErrorPro(nudInvValue, Status, "") Or _
               JS_fErrorPro(txtInvName, Status, "") Or JS_fErrorPro(txtTaxCode, Status, "") Then
                SuperTabControl2.SelectedTabIndex = 1 : BefSave = False : Exit Function
            End If
        End If
        'Tab chung (hay nhom chung)
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết TSCĐ cần thanh lý.", "Thông báo lỗi ...")
            BefSave = False : Exit Function
        End If
        If Not RequiredCellD() Then BefSave = False : Exit Function
        If Not RequiredSub() Then BefSave = False : Exit Function
        'Kiem tra thay doi
        If txtInvRemarks.Text = "" Then txtInvRemarks.Text = dgvDetail.Item("AssetName", 0).Value
        ' In edit mode the stamp is reread and compared with the value LoadDetail captured. Any
        ' difference means the record was saved by someone else meanwhile, so saving is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim _Stamp_tmp = _Stamp.StampGet()
            If String.Compare(_Stamp_tmp, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                BefSave = False : Exit Function
            End If
        End If
        BefSave = True
    End Function
    Private Function RequiredSub() As Boolean
        ' Marks all detail rows unchanged before they are queried.
        _dtD.AcceptChanges() : RequiredSub = True
        ' Returns the distinct pairs of sale and cost accounts. VB treats a Nothing string as
        ' equal to "", so rows whose SaleAcctID is null or empty are both excluded.
        Dim LinhSub = From c In _dtD _
            Let SaleAcctID = c.Field(Of String)("SaleAcctID") _
            Let CostAcctID = c.Field(Of String)("CostAcctID") _
            Where SaleAcctID <> "" _
            Group c By SaleAcctID, CostAcctID Into Group _
            Select SaleAcctID, CostAcctID
        Dim frm As New AP_RequireSubAcct
        With frm
            .SessionID = RowID
            ' The debt and VAT accounts are listed before each grouped pair, so the same account
            ' may be added more than once.
            .RowAdd(cmbDebtAcctID.Text)
            .RowAdd(cmbVATAcctID.Text)
            For r As Integer = 0 To LinhSub.Count - 1
                .RowAdd(LinhSub(r).SaleAcctID)
                .RowAdd(LinhSub(r).CostAcctID)
            Next
            ' The Is* flags are read after Save and Check. Every flagged field is checked without
            ' stopping, so all failures are marked before the tab switches to index 2.
            .Save() : .Check()
            If .IsJob Then If JS_fErrorPro(cmbJobID, 2, "") Then RequiredSub = False
            If .IsCost Then If JS_fErrorPro(cmbCostID, 2, "") Then RequiredSub = False
            If .IsACode1 Then If JS_fErrorPro(cmbACode1ID, 2, "") Then RequiredSub = False
            If .IsACode2 Then If JS_fErrorPro(cmbACode2ID, 2, "") Then RequiredSub = False
            If .IsACode3 Then If JS_fErrorPro(cmbACode3ID, 2, "") Then RequiredSub = False
            If .IsACode4 Then If JS_fErrorPro(cmbACode4ID, 2, "") Then RequiredSub = False
            If .IsACode5 Then If JS_fErrorPro(cmbACode5ID, 2, "") Then RequiredSub = False
            If Not RequiredSub Then SuperTabControl2.SelectedTabIndex = 2
        End With
    End Function
#End Region
End Class
