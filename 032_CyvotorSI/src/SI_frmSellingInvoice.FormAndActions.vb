Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

Partial Public Class SI_frmSellingInvoice
    Inherits JS_Form

#Region "Form"
    ''' <summary>
    ''' TransID is set first because _Trans, _Entry and _Stamp are all built from it. Grids are set
    ''' up before the list is read, and Bind runs after it. The print sub-menus' tags "GJ" and "Inv"
    ''' are what SubItemClick dispatches on. The invoice value box takes whole numbers only, while
    ''' the rate uses the setup's DecRate decimals.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TransID = "SV"
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbInvObjectID, 2, 1)
        ComboCF.JS_sCFNationList(cmbCusNationID, "", True)
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)

        Grid()
        GridDetail()
        GridItem()
        dgvList.Find()
        Bind()
        ButtonStatus()

        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        JS_ActionBar1.SubMenuAdd("Print", "Hóa đơn GTGT", "Inv", DevComponents.DotNetBar.eShortcut.CtrlH)

        nudiData.Minimum = 0
        nudInvValue.Minimum = 0
        nudInvValue.DecimalPlaces = 0
        nudOrglRate.Minimum = 0
        nudOrglRate.DecimalPlaces = _AP.DecRate
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False
    End Sub
    ''' <summary>
    ''' Unlike the discount screen, the current MRowID is not cleared. When the entry tab is
    ''' showing, the lines are reloaded for the current row after the list is read.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("SI_spSellingInvoice_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                  New Object() {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' The deliveries the invoice covers (dgvDetail) and their item lines (dgvItem).
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("SI_spSellingInvoiceDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        _dtItem = JS_fReturnDataTable("SI_spSellingInvoiceItem_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtD
        dgvItem.DataSource = _dtItem
        ' The stamp shown here is the document's version at load time. When an edit is saved,
        ' BefSave reads it again and refuses to save if it differs, so it must be refreshed on
        ' every load.
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
    End Sub
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' The list cannot be shown while an invoice is being entered.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        ' Lines are reloaded only in view mode, so unsaved lines stay in memory while adding or
        ' editing.
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' LockEntry runs even on the list tab, so the edit and delete buttons follow the selected row.
    ''' The lines load only on the entry tab.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    ''' <summary>
    ''' A right click on a DocumentID or ObjectID cell opens the drill-down menu at the mouse. The
    ''' clicked cell's value is the entry. A DocumentID cell opens the order menu (SI/SO), and an
    ''' ObjectID cell opens the customer menu (DM/OBJ). Both date bounds are the document date.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.Button <> MouseButtons.Right Then Exit Sub
        Dim _ColName As String = dgvList.Columns(e.ColumnIndex).Name
        If Not (_ColName.Equals("DocumentID") OrElse _ColName.Equals("ObjectID")) Then Exit Sub
        Dim _MenuFR As New JS_MenuRun
        With _MenuFR
            .RowID = lblMRowID.Text
            .EntryID = CStr(dgvList(_ColName, e.RowIndex).Value)
            .Date1 = cldDocumentDate.Value : .Date2 = cldDocumentDate.Value
            .CanPrt = CanPrt
            .Position = MousePosition
            If _ColName.Equals("DocumentID") Then .ModuleID = "SI" : .MenuID = "SO" Else .ModuleID = "DM" : .MenuID = "OBJ"
        End With
        MenuAll.JS_MenuFR(_MenuFR)
    End Sub
#End Region

#Region "Status"
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    ''' <summary>
    ''' Routes through the string overload so SaveClick can also call ButtonStatus("MSG") directly.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(CStr(sender.Tag))
    End Sub
    ''' <summary>
    ''' Close, open, lock and unlock update the database through _Entry.Update and, on success,
    ''' mirror the flag on the list's current row. LockEntry rereads the rights after every action.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP" : MultiApproval(2)
            Case "RL" : MultiApproval(1)
            Case "CL" : If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                Dim _frm As New JS_frmFileEmbedList
                With _frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim _frm As New UT_frmMessage
                With _frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow : .MenuName = Text
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text : .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub
    ''' <summary>
    ''' When the transaction has approval steps (iAppS above 0), the log form is given the invoice
    ''' total after VAT from dgvItem's summary. nudiApp takes whatever status the form holds when
    ''' closed. Otherwise a single _Entry.Update sets the status directly.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim _frm As New AP_frmApprovedLog
            With _frm
                .TransID = TransID : .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text : .DocumentID = txtDocumentID.Text
                .iAppStatus = CByte(nudiApp.Value)
                .Amount = dgvItem.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            _frm.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub
    ''' <summary>
    ''' Unlike the discount screen, this runs without waiting for the first activation.
    ''' </summary>
    Private Sub LockEntry()
        _Entry.ActionStatus = Status
        _Entry.MenuAllow = MenuAllow
        _Entry.EntryLoad(lblMRowID.Text)
        nudiApp.Value = _Entry.iApp
        JS_ActionBar1.DelEnable = _Entry.CanDel
        JS_ActionBar1.EditEnable = _Entry.CanEdit
    End Sub
#End Region

#Region "Action bar"
    ''' <summary>
    ''' Status becomes 2 before the new MRowID is set, so lblMRowID_TextChanged returns early; the
    ''' lines for the new ID are loaded near the end. iApp starts at 1 when the transaction uses
    ''' approval and at 2 when it does not. A profile is preselected only when exactly one exists.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldDebtDate.Value = Today
        cldInvDate.Value = Today
        nudInvValue.Value = 0
        txtInvNo.Text = ""
        txtInvMode.Text = "CK/TM"
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiApp.Value = If(_Trans.IsApp, 1, 2)
        chkIsLocked.Checked = False
        cmbProfileID.SelectedIndex = -1
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        _Entry.iStatus = 0
        LoadDetail(lblMRowID.Text)
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "GJ" : Print("GJ")
            Case "Inv" : Print("Inv")
        End Select
    End Sub
    ''' <summary>
    ''' After the rights check, deletion is turned off again when AP_fLockDebt returns True for this
    ''' invoice.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        If Func.AP_fLockDebt(lblMRowID.Text) Then JS_ActionBar1.DelEnable = False
    End Sub
    ''' <summary>
    ''' The row leaves bds only after the database delete succeeds. Repositioning works as on the
    ''' discount screen: deleting the last of 5 rows moves to position 3, while deleting position 2
    ''' stays on 2.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocumentID As String = txtDocumentID.Text
        Dim _Position As Integer = bds.Position
        If Not JS_fExecuteNonQuery("SI_spSellingInvoice_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}) Then Exit Sub
        bds.RemoveAt(_Position)
        _dt.AcceptChanges()
        LockEdit()
        If _Position = bds.Count Then
            bds.Position = _Position - 1
        ElseIf _Position > 0 Then
            bds.Position = _Position
        End If
        JS_sAuditLog(MenuID, "Delete", _DocumentID)
    End Sub
    ''' <summary>
    ''' iApp is kept when the transaction uses approval and set to 2 when it does not. When
    ''' AP_DateLocked.Check returns False for the document date, the date box is disabled and focus
    ''' goes to the branch.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = If(_Trans.IsApp, nudiApp.Value, 2)
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' _Trans, and in add or edit mode _AP, are rebuilt on each status change, so later steps read
    ''' current settings. The rate can be edited only when the currency differs from the base
    ''' currency, and the base currency forces a rate of 1. btnID follows CanEdit in view mode and
    ''' is enabled only when adding. The number box is disabled for automatic numbering or while
    ''' editing.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            _AP = New JS_APSetup
            SuperTabControl1.SelectedTabIndex = 1
            nudOrglRate.Enabled = String.Compare(cmbOrglID.Text, _AP.BaseID) <> 0
            If Not nudOrglRate.Enabled Then nudOrglRate.Value = 1
        End If
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvItem.AllowUserToAddRows = False
        btnSI.Enabled = Not CloseButton
        btnID.Enabled = If(Status = 1, CanEdit, Status = 2)
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' _PrintID picks the menu (the invoice itself, "GJ" or "Inv"), while the report ID stays
    ''' TransID. Documents are gathered as on the discount screen: the current one on the entry tab,
    ''' or the selected DocumentID cells on the list.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim _DocList As New AP_DocumentList
        _DocList.SessionID = RowID
        If SuperTabControl1.SelectedTabIndex = 1 Then
            _DocList.RowAdd(lblMRowID.Text)
        Else
            For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                If dgvList.Columns(dgvList.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then _DocList.RowAdd(CStr(dgvList("MRowID", dgvList.SelectedCells(i).RowIndex).Value))
            Next
        End If
        _DocList.Save()
        Dim _Prt As New JS_MenuRun
        With _Prt
            .ModuleID = "SI" : .MenuID = _PrintID : .ReportID = TransID : .TransID = TransID
            .SessionID = _DocList.SessionID : .EntryID = lblMRowID.Text : .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Prt)
        _DocList.Del()
    End Sub
#End Region

#Region "Save"
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim _Status As Byte = Status
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SI_fSaveRows(_dtD, "SI_spSellingInvoiceDetailTmp_Save", RowID) Then Exit Sub
        If Not SI_fSaveRows(_dtItem, "SI_spSellingInvoiceItemTmp_Save", RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        ' The document's own MRowID is passed along with the number.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog(MenuID, If(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        If _Trans.IsMsg Then ButtonStatus("MSG")
    End Sub
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' Or, not OrElse, runs every check, so all empty fields are marked at once instead of
        ' stopping at the first.
        Dim _b As Boolean = JS_fErrorPro(nudOrglRate, Status)
        _b = _b Or JS_fErrorPro(cmbOrglID, Status)
        _b = _b Or JS_fErrorPro(txtMemoVN, Status)
        _b = _b Or JS_fErrorPro(cmbObjectID, Status)
        _b = _b Or JS_fErrorPro(cmbInvObjectID, Status)
        _b = _b Or JS_fErrorPro(cmbProfileID, Status)
        _b = _b Or JS_fErrorPro(cmbBranchID, Status)
        If _b Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        Return ControlRequire()
    End Function
    ''' <summary>
    ''' Resets the calculation flag first. A positive invoice value is formatted into txtInvNo by
    ''' JS_fInvNo. The value box is required only when no invoice number results. Errors open the
    ''' tab holding the field: 1 for invoice data, 2 for accounts. Empty remarks take the first
    ''' item's name. When editing, a stamp that no longer matches the one read at load blocks the
    ''' save.
    ''' </summary>
    Private Function BefSave() As Boolean
        _IsCalculating = False
        If Not BefDetail() Then Return False
        If nudInvValue.Value > 0 Then txtInvNo.Text = JS_fInvNo(CInt(nudInvValue.Value))
        Dim _b As Boolean = JS_fErrorPro(txtInvSeri, Status)
        _b = _b Or JS_fErrorPro(txtInvName, Status)
        _b = _b Or JS_fErrorPro(txtTaxCode, Status)
        If txtInvNo.Text.Equals("") Then _b = _b Or JS_fErrorPro(nudInvValue, Status)
        If _b Then SuperTabControl2.SelectedTabIndex = 1 : Return False
        If JS_fErrorPro(cmbDebtAcctID, Status) Or JS_fErrorPro(cmbVATAcctID, Status) Then SuperTabControl2.SelectedTabIndex = 2 : Return False
        If dgvItem.RowCount <= 0 Then JS_sErrShow("Anh/Chị phải chọn phiếu giao hàng cần xuất hóa đơn.", "Thông báo lỗi ...") : Return False
        If txtInvRemarks.Text.Equals("") Then txtInvRemarks.Text = CStr(dgvItem.Item("ItemName", 0).Value)
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
    Private Function AutoID() As Boolean
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        If Status = 3 Then Return True
        If JS_fErrorPro(cmbObjectID, Status, "") Then Return False
        Dim _Auto As New JS_Automatic
        With _Auto
            .BranchID = cmbBranchID.Text : .iData = CByte(nudiData.Value) : .TransID = TransID
            .ObjectID = cmbObjectID.Text : .TransDate = cldDocumentDate.Value
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID : txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        txtDocumentID.Text = "" : txtDocumentID.Tag = ""
        Return False
    End Function
    ''' <summary>
    ''' In add or edit mode the number is regenerated. In view mode a rename dialog opens with the
    ''' current number as both its old and its new value.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status <> 1 Then AutoID() : Exit Sub
        Dim _frm As New JS_frmEntryIDChange
        With _frm
            .TransID = TransID : .TransName = Text : .RowID = lblMRowID.Text
            .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
        End With
    End Sub
    Private Function Save() As Boolean
        ' Names and values are paired by position, 46 of each. A new parameter must go at the same
        ' index in both arrays. @iSave receives Status (2 add, 3 edit), and @SessionID receives
        ' the staging key under which the lines were saved.
        Dim _Names() As String = {"@MRowID", "@DocumentID", "@DocumentDate", "@DebtDate", "@MemoVN", "@MemoEG", "@ProfileID", "@BranchID", _
            "@ObjectID", "@InvObjectID", "@OrglID", "@OrglRate", "@DebtAcctID", "@VATAcctID", "@JobID", "@CostID", _
            "@ACode1ID", "@ACode2ID", "@ACode3ID", "@ACode4ID", "@ACode5ID", "@InvForm", "@InvCode", "@InvSeri", "@InvNo", "@InvValue", "@InvDate", _
            "@InvName", "@InvAddress", "@TaxCode", "@InvBuyer", "@InvRemarks", "@InvMode", "@CusNationID", "@CusNumber", "@CusDate", _
            "@CusContract", "@CusItem", "@CusTruck", "@iData", "@iApp", "@TransID", "@AutomaticText", "@CreatorID", "@iSave", "@SessionID"}
        Dim _Values() As Object = {lblMRowID.Text, txtDocumentID.Text, cldDocumentDate.Value, cldDebtDate.Value, txtMemoVN.Text, txtMemoEG.Text, cmbProfileID.Text, cmbBranchID.Text, _
            cmbObjectID.Text, cmbInvObjectID.Text, cmbOrglID.Text, nudOrglRate.Value, cmbDebtAcctID.Text, cmbVATAcctID.Text, cmbJobID.Text, cmbCostID.Text, _
            cmbACode1ID.Text, cmbACode2ID.Text, cmbACode3ID.Text, cmbACode4ID.Text, cmbACode5ID.Text, txtInvForm.Text, txtInvCode.Text, txtInvSeri.Text, txtInvNo.Text, nudInvValue.Value, cldInvDate.Value, _
            txtInvName.Text, txtInvAddress.Text, txtTaxCode.Text, txtInvBuyer.Text, txtInvRemarks.Text, txtInvMode.Text, cmbCusNationID.Text, txtCusNumber.Text, cldCusDate.Value, _
            txtCusContract.Text, txtCusItem.Text, txtCusTruck.Text, nudiData.Value, nudiApp.Value, TransID, JS_fIsNull(txtDocumentID.Tag, ""), JS_UserID, Status, RowID}
        If Not JS_fExecuteNonQuery("SI_spSellingInvoice_Save", _Names, _Values) Then Return False
        ' The list row's edit is ended only after the database save succeeds.
        bds.EndEdit()
        Return True
    End Function
#End Region

#Region "Lines"
    ''' <summary>
    ''' Checks the header before opening the delivery picker, which is limited to the customer,
    ''' invoice customer and currency. The chosen deliveries are saved as a session list, and both
    ''' procedures read by that session ID. Merge adds to the lines already present and ignores
    ''' columns the tables lack.
    ''' </summary>
    Private Sub btnSI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSI.Click
        If Not BefDetail() Then Exit Sub
        Dim _frm As New SI_frmSellingInvoiceSI
        With _frm
            .SIList = New AP_DocumentList
            .CusObjectID = cmbObjectID.Text : .InvObjectID = cmbInvObjectID.Text : .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            If Not .SIList.Save() Then Exit Sub
            ' The chosen deliveries and their item lines are added to those already on the invoice.
            _dtD.Merge(JS_fReturnDataTable("SI_spSellingInvoiceDetail_SI", New String() {"@SessionID"}, New Object() {.SIList.SessionID}, True), False, MissingSchemaAction.Ignore)
            _dtItem.Merge(JS_fReturnDataTable("SI_spSellingInvoiceItem_SI", New String() {"@SessionID"}, New Object() {.SIList.SessionID}, True), False, MissingSchemaAction.Ignore)
            ' The session rows are removed only after both reads.
            .SIList.Del()
        End With
        dgvDetail.DataSource = _dtD
        dgvItem.DataSource = _dtItem
        dgvItem.Summary()
    End Sub
    Private Sub dgvDetail_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvDetail.UserDeletedRow
        ' A delivery taken off the invoice takes its item lines with it.
        _dtD.AcceptChanges()
        ' AcceptChanges must come first. A row still marked Deleted throws when its SIMRowID is
        ' read, and it would also wrongly keep its items. With deliveries A and B and items A1, A2
        ' and B1, removing B leaves A1 and A2. The items are listed before deleting so the table
        ' is not changed while it is being enumerated.
        Dim _Kept = (From r In _dtD.AsEnumerable() Select r("SIMRowID")).ToList()
        For Each _Row As DataRow In (From r In _dtItem.AsEnumerable() Where r.RowState <> DataRowState.Deleted AndAlso Not _Kept.Contains(r("SIMRowID"))).ToList()
            _Row.Delete()
        Next
        _dtItem.AcceptChanges()
        dgvItem.Summary()
    End Sub
    ''' <summary>
    ''' A VATID change recomputes from the amount after discount. For example, 1,000,000 minus
    ''' 100,000 gives 900,000 for JS_VATCalc to split into before-VAT, VAT and after-VAT. A typed
    ''' VAT only resums: 900,000 + 90,000 = 990,000. Any other name, such as the empty string from a
    ''' rate change, keeps the base amounts. Every case then converts to the document currency, with
    ''' the original after-VAT amount being the sum of the two converted parts.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvItem
            Select Case _ColName
                Case "VATID"
                    Dim _Cal As New JS_VATCalc
                    _Cal.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _Cal.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _Cal.IsOrgl = False
                    _Cal.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _Cal.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _Cal.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _Cal.AmtAftVAT
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
            .Item("OrglAmtBefVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
    End Sub
    ''' <summary>
    ''' VATCalc writes BaseAmtVAT and other cells of the same row, which raises this event again.
    ''' The flag stops that nested call from running the BaseAmtVAT branch over the result just
    ''' computed. Finally clears the flag even when the calculation throws.
    ''' </summary>
    Private Sub dgvItem_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellValueChanged
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse Status <= 1 OrElse dgvItem.CurrentCell Is Nothing Then Exit Sub
        Dim _ColName As String = dgvItem.Columns(e.ColumnIndex).Name
        If Not (_ColName.Equals("VATID") OrElse _ColName.Equals("BaseAmtVAT")) Then Exit Sub
        If _IsCalculating Then Exit Sub
        _IsCalculating = True
        Try
            VATCalc(_ColName, e.RowIndex)
            dgvItem.Summary()
        Finally
            _IsCalculating = False
        End Try
    End Sub
    ''' <summary>
    ''' Every row is recalculated with an empty column name, so only the document-currency amounts
    ''' change. The flag mutes the per-cell handler during the loop.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Status <= 1 Then Exit Sub
        _IsCalculating = True
        Try
            For _iRow As Integer = 0 To dgvItem.RowCount - 1
                VATCalc("", _iRow)
            Next
        Finally
            _IsCalculating = False
        End Try
        dgvItem.Summary()
    End Sub
#End Region

#Region "Parameters"
    ''' <summary>
    ''' _FormLoading guards against a second open while the dialog is up. The balance list opens
    ''' read-only for the invoice customer and every debt account ("%").
    ''' </summary>
    Private Sub btnDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        If _FormLoading Then Exit Sub
        If JS_fErrorPro(cmbInvObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID : .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbInvObjectID.Text : .ObjectName = txtInvObjectName.Text
            .DebtAcctID = "%" : .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False : .IsView = True
            .ShowDialog(Me)
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub
    ''' <summary>
    ''' In add or edit mode the invoice and debt dates follow the document date.
    ''' </summary>
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        If Status <= 1 Then Exit Sub
        cldInvDate.Value = cldDocumentDate.Value
        cldDebtDate.Value = cldDocumentDate.Value
    End Sub
    ''' <summary>
    ''' The name label always follows the customer. Only in add or edit mode does the invoice
    ''' customer take the same code.
    ''' </summary>
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = CStr(cmbObjectID.ColValue(1))
        If Status <= 1 Then Exit Sub
        cmbInvObjectID.Text = cmbObjectID.Text
        ' Deliveries already taken belong to the previous customer.
        If _dtD.Rows.Count > 0 Then _dtD.Rows.Clear() : _dtItem.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Reloads the invoice-customer list when the customer list's data changes, so both combos
    ''' offer the same entries.
    ''' </summary>
    Private Sub cmbObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.DataChanged
        cmbInvObjectID.ReLoad()
    End Sub
    ''' <summary>
    ''' In add or edit mode, the invoice name, address, tax code, buyer and receivable account are
    ''' filled from the chosen invoice customer.
    ''' </summary>
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = CStr(cmbInvObjectID.ColValue(1))
        If Status <= 1 Then Exit Sub
        txtInvName.Text = CStr(cmbInvObjectID.ColValue("ObjectName"))
        txtInvAddress.Text = CStr(cmbInvObjectID.ColValue("Address"))
        txtTaxCode.Text = CStr(cmbInvObjectID.ColValue("TaxCode"))
        txtInvBuyer.Text = CStr(cmbInvObjectID.ColValue("Buyer"))
        cmbDebtAcctID.Text = CStr(cmbInvObjectID.ColValue("DebtRecAcctID"))
    End Sub
    ''' <summary>
    ''' Starts from the currency's ToDayRate. The base currency then forces 1 and locks the box.
    ''' Setting the rate raises nudOrglRate_ValueChanged, which reconverts every line.
    ''' </summary>
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        nudOrglRate.Value = CDec(cmbOrglID.ColValue("ToDayRate"))
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' In add or edit mode the profile fills the data kind, currency, VAT account, job, cost and
    ''' the five analysis codes.
    ''' </summary>
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = CStr(cmbProfileID.ColValue(1))
        If Status <= 1 Then Exit Sub
        nudiData.Value = CDec(cmbProfileID.ColValue("iData"))
        cmbOrglID.Text = CStr(cmbProfileID.ColValue("OrglID"))
        cmbVATAcctID.Text = CStr(cmbProfileID.ColValue("VATAcctID"))
        cmbJobID.Text = CStr(cmbProfileID.ColValue("JobID"))
        cmbCostID.Text = CStr(cmbProfileID.ColValue("CostID"))
        cmbACode1ID.Text = CStr(cmbProfileID.ColValue("ACode1ID"))
        cmbACode2ID.Text = CStr(cmbProfileID.ColValue("ACode2ID"))
        cmbACode3ID.Text = CStr(cmbProfileID.ColValue("ACode3ID"))
        cmbACode4ID.Text = CStr(cmbProfileID.ColValue("ACode4ID"))
        cmbACode5ID.Text = CStr(cmbProfileID.ColValue("ACode5ID"))
    End Sub
    ''' <summary>
    ''' The caption is the system-list text for the numeric iApp value.
    ''' </summary>
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
#End Region
End Class
