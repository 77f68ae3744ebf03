Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL

''' <summary>
''' Chính sách chiết khấu: discount percentages by item (dgvDetail), item group (dgvGrp) and customer (dgvObj),
''' for a period (Date1..Date2) and an applied-to kind (SPMID). SellDisc reads them back on the sales documents.
''' The selling price lists (SI_frmSellingPrice) are kept on the same screen with their own procedures.
''' </summary>
Partial Public Class SI_frmSellingDisc
    Inherits JS_Form

    ''' <summary>Procedure prefix (SI_spXxx_Find, _Save, _Del, Detail/Obj/Grp _Load and Tmp_Save) and list filter of the screen.</summary>
    Protected _SP As String = "SI_spSellingDisc"
    ''' <summary>
    ''' Protected so a screen built on this class can set it before the form loads. Grid copies it
    ''' into the list grid's SQLException only once, so a later change does not reach the grid.
    ''' </summary>
    Protected _Where As String = ""

#Region "Grids"
    ''' <summary>
    ''' Sets up the read-only list of documents. Column layout comes from JS_GridCol for the
    ''' screen's MenuID. The search bar's filter becomes dgvList.SQLWhere, which dgvList_FindClick
    ''' and the advanced search pass to Find.
    ''' </summary>
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = "(S.IsLocked=0)"
            .SQLException = _Where
        End With
    End Sub
    ''' <summary>
    ''' Shared setup for the three editable line grids. The layout is looked up by MenuID plus a
    ''' suffix ("D" items, "G" groups, "O" customers), so each grid has its own column set under the
    ''' same menu.
    ''' </summary>
    Private Sub GridLines(ByVal _Grid As JS_Grid, ByVal _ID As String)
        Dim _Col As New JS_GridCol(MenuID & _ID, _Grid)
        With _Grid
            .AutoGenerateColumns = False
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With
    End Sub
    ''' <summary>
    ''' TryCast leaves a column's list unfilled, rather than failing, when the layout has no ItemID
    ''' or ColorID combo column.
    ''' </summary>
    Private Sub GridDetail()
        GridLines(dgvDetail, "D")
        dgvDetail.IsViewUM = True
        Dim _Item As JS_GridColComboEx = TryCast(dgvDetail.Columns("ItemID"), JS_GridColComboEx)
        If _Item IsNot Nothing Then DataLoad.JS_sItemList(_Item, 0)
        Dim _Color As JS_GridColComboEx = TryCast(dgvDetail.Columns("ColorID"), JS_GridColComboEx)
        If _Color IsNot Nothing Then ComboCF.JS_sCFColorList(_Color, "", True)
    End Sub
    ''' <summary>
    ''' Binds the header controls to bds, with formatting on so DBNull values show as empty
    ''' controls. Me_Load calls it only after dgvList.Find has run. lblMRowID follows the current
    ''' list row, and its TextChanged handler reloads the lines.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldDate1.DataBindings.Add(New Binding("Value", bds, "Date1", True))
        cldDate2.DataBindings.Add(New Binding("Value", bds, "Date2", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbSPMID.DataBindings.Add(New Binding("Text", bds, "SPMID", True))
        lbliApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Gives the action bar status 1 while the list has a row and 0 when it is empty. For example,
    ''' after the last document is deleted, bds.Count is 0 and the bar goes to 0.
    ''' </summary>
    Private Sub LockEdit()
        JS_ActionBar1.Status = If(bds.Count > 0, 1, 0)
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' Selects every tab page once and then returns to the first ones, only on the first
    ''' activation. LockEntry does nothing until _ControlCreated has been set here.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        sptList.SelectedTabIndex = 1
        sptDetail.SelectedTabIndex = 2
        sptDetail.SelectedTabIndex = 1
        sptDetail.SelectedTabIndex = 0
        sptList.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub
    ''' <summary>
    ''' The order matters here. _Entry must exist before ButtonStatus hands it to the status button.
    ''' Grid must set up dgvList before dgvList.Find uses its filter. Bind comes after the list is
    ''' loaded.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Entry = New JS_Entry(TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbSPMID, "SPMID", "")
        Grid()
        GridDetail()
        GridLines(dgvGrp, "G")
        GridLines(dgvObj, "O")
        dgvList.Find()
        Bind()
        ' The "Copy" tag is what JS_ActionBar1_SubItemClick checks for.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
        ButtonStatus()
    End Sub
    ''' <summary>
    ''' While a document is being added or edited (Status above 1), choosing the list tab is undone.
    ''' Lines are reloaded on opening the entry tab only in view mode, so unsaved lines in memory
    ''' are never overwritten.
    ''' </summary>
    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex <> 1 OrElse Status > 1 Then Exit Sub
        LoadDetail(lblMRowID.Text)
        LockEntry()
    End Sub
    ''' <summary>
    ''' Moving through the list changes the bound MRowID and reloads the lines, but only in view
    ''' mode on the entry tab. Find blanks the label first, so on the entry tab it briefly loads the
    ''' lines for an empty ID.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 OrElse sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
        LockEntry()
    End Sub
    Private Sub cmbSPMID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSPMID.SelectedIndexChanged
        txtObjectName.Text = cmbSPMID.ColValue(1)
    End Sub
#End Region

#Region "List"
    ''' <summary>
    ''' The grid's own filter goes in as the first condition and the advanced form's condition as
    ''' the second. The form is disposed whether or not it was confirmed.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim _frm As New JS_frmAdvFind
        With _frm
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        _frm.Dispose()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub
    ''' <summary>
    ''' Only switches tabs; sptList_SelectedTabChanged then loads the lines.
    ''' </summary>
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable(_SP & "_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                      New Object() {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub
    ''' <summary>
    ''' The customer lines are also filtered by the applied-to kind in cmbSPMID, so they depend on
    ''' that combo's current text. Group lines are read only while the group tab (SuperTabItem6) is
    ''' visible; otherwise _dtGrp keeps whatever it already held.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = JS_fReturnDataTable(_SP & "Detail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        _dtObj = JS_fReturnDataTable(_SP & "Obj_Load", New String() {"@MRowID", "@SPMID"}, New Object() {_MRowID, cmbSPMID.Text}, True)
        If SuperTabItem6.Visible Then _dtGrp = JS_fReturnDataTable(_SP & "Grp_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtDetail
        dgvGrp.DataSource = _dtGrp
        dgvObj.DataSource = _dtObj
    End Sub
#End Region

#Region "Entry"
    ''' <summary>
    ''' The status button sits as an extra tab on sptList. Its close, open, lock and unlock items
    ''' are hidden, leaving approval, release, attachments and messages. Both ItemClick and
    ''' ExpandChange go to one handler, which acts on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)
        If btnStatus.SubItems.Count > 0 Then
            For Each _ID As String In New String() {"mnuCL", "mnuOP", "mnuLK", "mnuUL"}
                btnStatus.SubItems(_ID).Visible = False
            Next
        End If
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    ''' <summary>
    ''' Approve sets iApp to 2 and release sets it to 1, each only if _Entry.Update succeeds. Any
    ''' other tag, such as an expand, falls through to LockEntry. LockEntry then rereads the entry
    ''' and overwrites lbliApp with the stored state.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "AP" : If _Entry.Update(1, 2) Then lbliApp.Text = 2
            Case "RL" : If _Entry.Update(1, 1) Then lbliApp.Text = 1
            Case "AT"
                sptList.SelectedTabIndex = 1
                Dim _frm As New JS_frmFileEmbedList
                With _frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                sptList.SelectedTabIndex = 1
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
    ''' Edit and delete rights come from _Entry, evaluated for the current MRowID and the current
    ''' Status.
    ''' </summary>
    Private Sub LockEntry()
        If Not _ControlCreated Then Exit Sub
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            lbliApp.Text = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

#Region "Action bar"
    ''' <summary>
    ''' The blank row is appended to the table, then bds is moved to it through the view index. The
    ''' view may be sorted or filtered, so the row's table index need not match its position. The
    ''' lines are loaded explicitly at the end, because lblMRowID_TextChanged reloads only when
    ''' Status is 1 or less.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldDate1.Value = Today
        cldDate2.Value = Today
        cmbBranchID.Text = JS_BranchID
        chkIsLocked.Checked = False
        lbliApp.Text = 2
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' Switching to the entry tab first loads the source document's lines in view mode. Those are
    ''' the lines then carried over with JS_sDataCopy. The header row's values are copied whole, and
    ''' then the ID, date, lock and approval are reset.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        If Not Sender.Tag.Equals("Copy") Then Exit Sub
        sptList.SelectedTabIndex = 1
        If _dtList.Rows.Count <= 0 Then Exit Sub
        _dtList.Rows.Add(CType(bds.Current, DataRowView).Row.ItemArray)
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lbliApp.Text = 2
        cldDocumentDate.Value = Today
        chkIsLocked.Checked = False
        lblMRowID.Text = JS_NewID()
        txtDocumentID.Focus()
        JS_sDataCopy(_dtDetail, "RowID")
        JS_sDataCopy(_dtGrp, "RowID")
        JS_sDataCopy(_dtObj, "RowID")
    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub
    ''' <summary>
    ''' The database delete runs first; the row leaves bds only on success. AcceptChanges keeps
    ''' Undo's RejectChanges from bringing it back. For 5 rows, deleting position 4 leaves Count 4,
    ''' so the bar moves to 3. Deleting position 2 stays on 2, which now shows the following
    ''' document.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocumentID As String = txtDocumentID.Text
        Dim _Position As Integer = bds.Position
        If Not JS_fExecuteNonQuery(_SP & "_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then Exit Sub
        bds.RemoveAt(_Position)
        _dtList.AcceptChanges()
        If _Position = bds.Count Then
            bds.Position = _Position - 1
        ElseIf _Position > 0 Then
            bds.Position = _Position
        End If
        JS_sAuditLog(MenuID, "Delete", _DocumentID, 0)
        LockEdit()
    End Sub
    ''' <summary>
    ''' The entry tab is opened and the rights are refreshed before the check. A document the user
    ''' may not edit never reaches status 3.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        cldDocumentDate.Focus()
    End Sub
    ''' <summary>
    ''' Or rather than OrElse checks both combos, so both get their error marks. Equal dates pass:
    ''' Date1 = Date2 is a one-day period. Only Date1 later than Date2 is refused.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(cmbSPMID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If cldDate1.Value > cldDate2.Value Then
            AP_Err.SetError(cldDate1, "Từ ngày phải nhỏ hơn Đến ngày.")
            AP_Err.SetError(cldDate2, "Từ ngày phải nhỏ hơn Đến ngày.")
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        Return ControlRequire()
    End Function
    ''' <summary>
    ''' At least one line is needed across the item and group grids together. Rows in the hidden
    ''' group grid still count.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        _dtDetail.AcceptChanges()
        If dgvDetail.RowCount + dgvGrp.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        Return RequiredCell()
    End Function
    ''' <summary>
    ''' An item line needs its item, unless it is the empty last line.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim _OK As Boolean = True
        With dgvDetail
            .ErrorClear()
            ' The last row is never checked, filled or not. With 3 rows, rows 0 and 1 must have an
            ' item, and row 2 is skipped.
            For i As Integer = 0 To .RowCount - 1
                If Not JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") OrElse i = .RowCount - 1 Then Continue For
                .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                _OK = False
            Next
        End With
        If Not _OK Then sptDetail.SelectedTabIndex = 0
        Return _OK
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        JS_sDelNone(_dtDetail, "ItemID")
        If Not SaveLines() Then Exit Sub
        Dim _Status As Byte = Status
        If Not SaveHeader(_Status) Then Exit Sub
        bds.EndEdit()
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog(MenuID, If(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
    End Sub
    ''' <summary>Parameters of the staged item and customer lines (see SI_fSaveRows); Nothing sends every column.</summary>
    Protected _DetailParams() As String = Nothing
    Protected _ObjParams() As String = Nothing
    ''' <summary>
    ''' Stops at the first table that fails. Group lines are staged only when their tab is visible,
    ''' matching LoadDetail.
    ''' </summary>
    Private Function SaveLines() As Boolean
        If Not SI_fSaveRows(_dtDetail, _SP & "DetailTmp_Save", RowID, _DetailParams) Then Return False
        If SuperTabItem6.Visible AndAlso Not SI_fSaveRows(_dtGrp, _SP & "GrpTmp_Save", RowID) Then Return False
        Return SI_fSaveRows(_dtObj, _SP & "ObjTmp_Save", RowID, _ObjParams)
    End Function
    Protected Overridable Function SaveHeader(ByVal _Status As Byte) As Boolean
        Return JS_fExecuteNonQuery(_SP & "_Save", _
            New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@Date1", "@Date2", "@MemoVN", "@MemoEG", "@SPMID", "@BranchID", "@TransID", "@iApp", "@IsLocked", "@CreatorID", "@iSave", "@SessionID"}, _
            New Object() {lblMRowID.Text, txtDocumentID.Text, cldDocumentDate.Value, cldDate1.Value, cldDate2.Value, txtMemoVN.Text, txtMemoEG.Text, cmbSPMID.Text, cmbBranchID.Text, TransID, CByte(lbliApp.Text), chkIsLocked.Checked, JS_UserID, _Status, RowID}, True)
    End Function
    ''' <summary>
    ''' RejectChanges removes a row added by Add or Copy and restores edited header values. The
    ''' lines are then reread for whatever MRowID is current.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub
    ''' <summary>
    ''' The list and the line pickers are switched opposite each other by CloseButton. The group
    ''' picker also needs the group tab to be visible.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then sptList.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext
        btnExcel.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton
        btnCFG.Enabled = Not CloseButton AndAlso SuperTabItem6.Visible
        btnCFO.Enabled = Not CloseButton
    End Sub
    ''' <summary>
    ''' On the entry tab the current document is printed. On the list, each selected cell in the
    ''' DocumentID column adds its row's MRowID, so selecting other columns adds nothing. The staged
    ''' list is deleted after the viewer call.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _DocList As New AP_DocumentList
        _DocList.SessionID = RowID
        If sptList.SelectedTabIndex = 1 Then
            _DocList.RowAdd(lblMRowID.Text)
        Else
            For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                If dgvList.Columns(dgvList.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then _DocList.RowAdd(CStr(dgvList("MRowID", dgvList.SelectedCells(i).RowIndex).Value))
            Next
        End If
        _DocList.Save()
        ' The print procedure of the screen's documents (SI_rptSellingDisc, SI_rptSellingPrice) lays their lines out for the viewer.
        Dim _Rpt As String = _SP.Replace("_sp", "_rpt")
        Dim _Prt As New JS_MenuRun
        With _Prt
            .ModuleID = "SI" : .ReportID = TransID : .MenuID = TransID : .SessionID = RowID : .CanPrt = CanPrt
            ' Closing brackets in the output name are doubled so the bracketed table name stays
            ' valid; for example, "a]b" gives [za]]b_SI_rptSellingDisc].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_" & _Rpt & "]"
        End With
        If JS_fExecuteNonQuery(_Rpt, New String() {"@SessionID", "@OutputName"}, New Object() {RowID, JS_OutputName}, True) Then FR.MenuFR.JS_MenuFR(_Prt)
        _DocList.Del()
    End Sub
#End Region

#Region "Lines"
    ''' <summary>
    ''' Only in add or edit mode, and only for the ItemID column: copies the name, inventory unit
    ''' and color/size flags of the chosen list entry into the row. A typed value not found in the
    ''' list (SelectedIndex -1) leaves those cells alone.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse Status <= 1 OrElse dgvDetail.CurrentCell Is Nothing Then Exit Sub
        If Not dgvDetail.Columns(e.ColumnIndex).Name.Equals("ItemID") Then Exit Sub
        Dim _Col As JS_GridColComboEx = dgvDetail.Columns(e.ColumnIndex)
        If _Col.SelectedIndex < 0 Then Exit Sub
        With dgvDetail
            .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
            .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
            .Item("IsColor", e.RowIndex).Value = _Col.ColValue("IsColor")
            .Item("IsSize", e.RowIndex).Value = _Col.ColValue("IsSize")
        End With
    End Sub
    ''' <summary>
    ''' When an item is entered in the last row, a blank row is appended. There is always a trailing
    ''' empty line, which RequiredCell skips and JS_sDelNone removes before saving.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 OrElse e.RowIndex < dgvDetail.RowCount - 1 Then Exit Sub
        If JS_fIsNull(dgvDetail.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        JS_sDataAddRow(_dtDetail)
    End Sub
    ''' <summary>
    ''' The first line is created on clicking or entering an empty grid in add or edit mode, but
    ''' only once the header passes BefDetail.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        If Status <= 1 OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        JS_sDataAddRow(_dtDetail)
    End Sub
#End Region
End Class
