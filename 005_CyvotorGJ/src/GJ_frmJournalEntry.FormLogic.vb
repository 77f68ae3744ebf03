Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

Partial Public Class GJ_frmJournalEntry
    Inherits JS_Form

#Region "Grid"
    ''' <summary>
    ''' Sets up the read-only entry list. SQLNoRow picks the default filter from OpenListID: "01"
    ''' shows entries dated today, "02" those in the setup period, and any other value a filter on
    ''' an empty document number. SQLException limits the list to this menu's transaction, and users
    ''' with iPri above 1 see only the entries they created.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol("GJ", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                ' Single quotes are doubled before values go into the SQL text, so a quote inside
                ' an ID stays within the literal.
                Case "02" : .SQLNoRow = "(G.PeriodID='" & CStr(_AP.PeriodID).Replace("'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(G.TransID='" & CStr(MenuID).Replace("'", "''") & "')"
            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & CStr(JS_UserID).Replace("'", "''") & "')"
        End With
    End Sub

    ''' <summary>
    ''' Sets up the editable detail grid, where Enter moves to the next cell. It then fills the
    ''' lists of the account, object, job, cost and analysis-code columns so those cells pick from
    ''' combo lists.
    ''' </summary>
    Private Sub GridDetail()
        Dim Col As New JS_GridCol("GJD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("AccountID"), "", True)
        DataLoad.JS_sObjectList(dgvDetail.Columns("ObjectID"), 2, 0)
        ComboCF.JS_sCFJobList(dgvDetail.Columns("JobID"), "", True)
        ComboCF.JS_sCFCostList(dgvDetail.Columns("CostID"), "", True)
        ComboCF.JS_sCFACode1List(dgvDetail.Columns("ACode1ID"))
        ComboCF.JS_sCFACode2List(dgvDetail.Columns("ACode2ID"))
        ComboCF.JS_sCFACode3List(dgvDetail.Columns("ACode3ID"))
        ComboCF.JS_sCFACode4List(dgvDetail.Columns("ACode4ID"))
        ComboCF.JS_sCFACode5List(dgvDetail.Columns("ACode5ID"))
    End Sub

    Private Sub GridVAT()
        Dim Col As New JS_GridCol("GJV", dgvVAT)
        With dgvVAT
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' These are the VATID and InvObjectID column lists that dgvVAT_CellValueChanged reads when
        ' it copies the VAT account and the invoice details into a row.
        ComboCF.JS_sCFVATList(dgvVAT.Columns("VATID"), "", True)
        DataLoad.JS_sObjectList(dgvVAT.Columns("InvObjectID"), 2, 0)
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of bds, so moving in the list refreshes the
    ''' header. The lblMRowID binding matters most: its TextChanged handler reloads the entry's
    ''' status and, on the detail tab, its lines.
    ''' </summary>
    Private Sub Bind()
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
    End Sub

    ''' <summary>
    ''' Puts the action bar in status 1 when the list has rows and in status 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' The JS_Trans, JS_Entry and JS_Stamp objects are created first, because ButtonStatus hands
    ''' _Entry to the status button and the later handlers use all three. The combos and grids are
    ''' set up before dgvList.Find and Bind run.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbiData, "iData", "")
        ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        ComboAP.JS_sAPSystemList(cmbiStatus, "iGJStatus", "")
        DataLoad.JS_sObjectList(cmbObjectID, 2, 0)
        Grid()
        GridDetail()
        GridVAT()
        dgvList.Find()
        Bind()
        ButtonStatus()
        ' The "GJ" here is the tag that JS_ActionBar1_SubItemClick checks before printing with
        ' Print("GJ").
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", Keys.Control Or Keys.G)
    End Sub

    ''' <summary>
    ''' Runs on every activation. The tab setup happens only once, guarded by _ControlCreated, while
    ''' OpenMRowID is tried each time.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each tab control shows its second tab once so that its controls are created.
        If Not _ControlCreated Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 1
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub

    Private Sub OpenMRowID()
        ' A drill-down (MenuAll.JS_TransOpen) opens the entry MenuRun.RowID once.
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        ' The flag is cleared first, so later activations of the form do not search again.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim s As String = dgvList.SQLException
        Dim sRowID As String = CStr(MenuRun.RowID).Replace("'", "''")
        ' Adds the entry filter to the list's fixed condition. For example, with SQLException
        ' (G.TransID='GJ') and a RowID of abc, the filter becomes WHERE (G.TransID='GJ') AND
        ' (G.MRowID='abc'). With no fixed condition, it is only the MRowID test.
        If s.Equals("") Then s = " WHERE (G.MRowID='" & sRowID & "')" Else s = " WHERE " & s & " AND (G.MRowID='" & sRowID & "')"
        Find(s, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Ctrl with a digit switches tabs or presses a button. Ctrl+1, which goes back to the list, is
    ''' ignored while editing. Ctrl+7 and Ctrl+8 act only while their buttons are enabled.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not e.Control Then Exit Sub
        Select Case e.KeyCode
            Case Keys.D1, Keys.NumPad1
                If Status > 1 Then Exit Sub
                SuperTabControl1.SelectedTabIndex = 0
            Case Keys.D2, Keys.NumPad2 : SuperTabControl1.SelectedTabIndex = 1
            Case Keys.D3, Keys.NumPad3 : SuperTabControl2.SelectedTabIndex = 0
            Case Keys.D4, Keys.NumPad4 : SuperTabControl2.SelectedTabIndex = 1
            Case Keys.D5, Keys.NumPad5 : SuperTabControl3.SelectedTabIndex = 0
            Case Keys.D6, Keys.NumPad6 : SuperTabControl3.SelectedTabIndex = 1
            Case Keys.D7, Keys.NumPad7
                If btnDebt.Enabled Then btnDebt_Click(btnDebt, New System.EventArgs)
            Case Keys.D8, Keys.NumPad8
                If btnHRM.Enabled Then btnHRM_Click(btnHRM, New System.EventArgs)
        End Select
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While editing, the list tab cannot stay selected: choosing it switches straight back to
        ' the detail tab. Details are reloaded from the database only outside editing, so lines
        ' being edited are not overwritten.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex <> 1 Then Exit Sub
        If Status > 1 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Fires when the bound MRowID changes as the list position moves. Outside editing it refreshes
    ''' the entry's status and buttons and, when the detail tab is shown, its lines. AddClick sets
    ''' the status before it writes a new MRowID, so this handler skips that change.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Adds the status button as a tab of SuperTabControl1. Its item clicks and its expand changes
    ''' both go to ButtonStatus_Click, which acts on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    ''' <summary>
    ''' The Tag picks the action. "AP" and "RL" call MultiApproval with 2 and 1. "CL"/"OP" set the
    ''' closed flag and "LK"/"UL" the locked flag through _Entry.Update, and the list cell changes
    ''' only when that update succeeds, so the grid shows the saved value without a reload. "AT" and
    ''' "MSG" open dialogs for the current entry on the detail tab. Every path ends in LockEntry.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "AP" : MultiApproval(2)
            Case "RL" : MultiApproval(1)
            Case "CL" : If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                With New JS_frmFileEmbedList
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                With New UT_frmMessage
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' When the transaction has iAppS above 0, the change goes through AP_frmApprovedLog, which is
    ''' given the entry and its debit total; the approval combo then takes whatever status the
    ''' dialog ends with. Otherwise _iApp is written directly and shown only if the update succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            With New AP_frmApprovedLog
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = cmbiApp.SelectedValue
                .Amount = dgvDetail.SummaryGet("Debit")
                .ShowDialog()
                cmbiApp.SelectedValue = .iAppStatus
                .Dispose()
            End With
        Else
            If _Entry.Update(1, _iApp) Then cmbiApp.SelectedValue = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Reloads the entry for the current MRowID under the current status and menu rights. It shows
    ''' the entry's status and approval values and enables delete and edit from CanDel and CanEdit.
    ''' Edit and Delete call this first, so they act on current rights.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiStatus.SelectedValue = .iStatus
            cmbiApp.SelectedValue = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = MenuID
            ' The list's own search condition and the advanced one reach the find procedure as
            ' @Where1 and @Where2.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable("GJ_spJournalEntry_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, New Object() {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Loads the detail and VAT lines for _MRowID into new tables and rebinds both grids, then
    ''' reads the entry's stamp into lblStampID. Every caller passes lblMRowID.Text, which the stamp
    ''' lookup also uses. BefSave compares this stored stamp with a fresh one to catch saves made by
    ''' others during editing.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = JS_fReturnDataTable("GJ_spJournalEntryDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtDetail
        _dtVAT = JS_fReturnDataTable("GJ_spJournalEntryVAT_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvVAT.DataSource = Nothing
        dgvVAT.DataSource = _dtVAT
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
    End Sub
#End Region

#Region "ActionBar"
    ''' <summary>
    ''' Adds a blank row to the list table and moves bds onto it. JS_fViewIndex is used because the
    ''' row's place in the bound view can differ from its index in the table. The status becomes
    ''' AddNew before the new MRowID is written, so lblMRowID_TextChanged ignores that change.
    ''' Defaults follow: today's date, the user's branch, iData 1, iStatus 0, iApp 1 when the
    ''' transaction uses approval and 2 otherwise, and the profile when there is only one.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbiData.SelectedValue = 1
        cmbiStatus.SelectedValue = 0
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        _SystemID = ""
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        ' Loading details for the new, unsaved ID gives both grids new tables for the lines about
        ' to be entered.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        If Sender.Tag = "GJ" Then Print("GJ")
    End Sub

    ''' <summary>
    ''' LockEntry runs first so that EditEnable reflects the entry's current state; without edit
    ''' rights nothing changes. Details and stamp are reloaded so editing starts from the saved
    ''' data, and the approval value is reset as for a new entry.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit
        LoadDetail(lblMRowID.Text)
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        ' A date in a locked period stays editable so that it can be moved out of it.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then cldDocumentDate.Focus() : Exit Sub
        ' Outside a locked period, the date cannot be changed while editing.
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number and position are read before the delete, because removing the row moves the
        ' binding.
        Dim _DocumentID As String = txtDocumentID.Text
        Dim _Position As Integer = bds.Position
        If Not JS_fExecuteNonQuery("GJ_spJournalEntry_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then Exit Sub
        bds.RemoveAt(_Position)
        ' AcceptChanges makes the removal final in the table, so a later Undo does not bring the
        ' row back.
        _dtList.AcceptChanges()
        LockEdit()
        ' Keeps the selection near the deleted row. After deleting the last of five rows (position
        ' 4), four remain and the position moves to 3. After deleting position 2, position 2
        ' becomes the row that followed it.
        If _Position = bds.Count Then
            bds.Position = _Position - 1
        ElseIf _Position > 0 Then
            bds.Position = _Position
        End If
        JS_sAuditLog(MenuID, "Delete", _DocumentID, 0)
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges drops an added row or unsaved header edits, and the details are then
        ' reloaded from the database.
        _dtList.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Setup and transaction settings are read again on every status change, so later checks
        ' such as IsAuto and IsApp use current values.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > JS_eStatus.View Then SuperTabControl1.SelectedTabIndex = 1
        ' The list is usable only while CloseButton is set, and the three line-loading buttons
        ' only while it is not. Detail and VAT rows are added in code, through DataAddRowD and
        ' DataAddRowV, not by the grids themselves.
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvVAT.AllowUserToAddRows = False
        btnDebt.Enabled = Not CloseButton
        btnHRM.Enabled = Not CloseButton
        btnExcel.Enabled = Not CloseButton
        ' The number button is enabled in view mode when the user may edit and always in AddNew.
        ' In any other status it is disabled.
        btnID.Enabled = IIf(Status = JS_eStatus.View, CanEdit, Status = JS_eStatus.AddNew)
        ' The number field is locked when numbering is automatic and whenever an entry is being
        ' edited.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = JS_eStatus.Edit Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    Private Sub Print(ByVal _PrintID As String)
        ' The entries to print go under a new session for the print to read, then are removed.
        Dim _List As New AP_DocumentList
        _List.SessionID = JS_NewID()
        ' On the detail tab, only the open entry is printed. On the list tab, each selected
        ' DocumentID cell adds its row's entry, and selected cells in other columns add nothing.
        If SuperTabControl1.SelectedTabIndex = 1 Then
            _List.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells.Item(i).ColumnIndex).Name.Equals("DocumentID") Then _List.RowAdd(.Item("MRowID", .SelectedCells.Item(i).RowIndex).Value)
                Next
            End With
        End If
        _List.Save()
        Dim _FR As New JS_MenuRun
        _FR.MenuID = _PrintID
        _FR.SessionID = _List.SessionID
        _FR.CanPrt = CanPrt
        MenuCZ.JS_PrintCZ(_FR)
        ' The session rows are deleted once the print call returns.
        _List.Del()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' The status at the start is kept so that the audit log below can record Add or Edit.
        Dim _Status As Byte = Status
        ' Clears the recalculation guard so the amount handlers that check it run normally.
        _IsCalculating = False
        ' One session keys the staged lines and invoices and the header save.
        RowID = JS_NewID()
        ' Checks come before staging, and staging before numbering and the header save. Lines and
        ' invoices are written under RowID before GJ_spJournalEntry_Save receives that RowID as
        ' @SessionID. Any failed step stops the save at that point.
        If Not BefSave() Then Exit Sub
        If Not SaveTmp(_dtDetail, "GJ_spJournalEntryDetailTmp_Save", New String() {"RowID", "AccountID", "OffsetID", "ObjectID", "Debit", "Credit", "JobID", "CostID", "ACode1ID", "ACode2ID", "ACode3ID", "ACode4ID", "ACode5ID", "Remarks", "DebtID"}) Then Exit Sub
        If Not SaveTmp(_dtVAT, "GJ_spJournalEntryVATTmp_Save", New String() {"RowID", "VATID", "VATAcctID", "InvObjectID", "InvForm", "InvCode", "InvSeri", "InvNo", "InvDate", "InvName", "InvAddress", "TaxCode", "BaseAmtBefVAT", "BaseAmtVAT", "InvRemarks"}) Then Exit Sub
        If Not AutoID() Then Exit Sub
        ' If JS_DupEntryID reports the number as taken, the error is marked on the number field
        ' and the save stops before the header is written.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' After a successful save, the lines and stamp are reloaded, and the audit records Add or
        ' Edit with the debit total.
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_Status = JS_eStatus.AddNew, "Add", "Edit"), txtDocumentID.Text, dgvDetail.SummaryGet("Debit"))
        End If
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' Validates the header before lines may be added or saved. The three required-field checks are
    ''' joined with Or, not OrElse, so all three run and each missing field gets its own error mark.
    ''' A failed check shows the first header tab, and ControlRequire decides the rest.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtMemoVN, Status, "") Or JS_fErrorPro(cmbProfileID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        Return ControlRequire()
    End Function

    Private Function BefSave() As Boolean
        dgvDetail.GridBottom.ErrorClear()
        ' Pending cell edits are committed first, so the checks and totals see a value that is
        ' still being typed.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvVAT.CommitEdit(DataGridViewDataErrorContexts.Commit)
        If Not BefDetail() Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết chứng từ.", "Thông báo lỗi ...")
            Return False
        End If
        If Not RequiredCell() Then Return False
        ' An entry balances: its debits total its credits.
        dgvDetail.Summary()
        If dgvDetail.SummaryGet("Debit") <> dgvDetail.SummaryGet("Credit") Then
            dgvDetail.GridBottom.Item("Debit", 0).ErrorText = "Tổng phát sinh Nợ phải bằng tổng phát sinh Có."
            dgvDetail.GridBottom.Item("Credit", 0).ErrorText = dgvDetail.GridBottom.Item("Debit", 0).ErrorText
            SuperTabControl3.SelectedTabIndex = 0
            Return False
        End If
        ' The stamp check runs only when editing. A stamp that differs from the one LoadDetail
        ' read means the entry was saved elsewhere since then, and the save is refused.
        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            If _Stamp.StampGet <> lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Marks every faulty line instead of stopping at the first. For example, with three lines
    ''' where the last is blank, the last is skipped as the entry line, and a middle line with an
    ''' account but no amount gets errors on both Debit and Credit. Any error shows the lines tab.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                ' A last line with no account and no amount is the empty entry line.
                If JS_fIsNull(.Item("AccountID", i).Value, "").Equals("") AndAlso .Item("Debit", i).Value = 0 AndAlso .Item("Credit", i).Value = 0 AndAlso i = .RowCount - 1 Then Continue For
                If JS_fIsNull(.Item("AccountID", i).Value, "").Equals("") Then
                    .Item("AccountID", i).ErrorText = "Ô này bắt buộc nhập."
                    RequiredCell = False
                End If
                If .Item("Debit", i).Value = 0 AndAlso .Item("Credit", i).Value = 0 Then
                    .Item("Debit", i).ErrorText = "Ô này hoặc Ô " & .Columns("Credit").HeaderText & " bắt buộc nhập."
                    .Item("Credit", i).ErrorText = "Ô này hoặc Ô " & .Columns("Debit").HeaderText & " bắt buộc nhập."
                    RequiredCell = False
                End If
            Next
        End With
        If Not RequiredCell Then SuperTabControl3.SelectedTabIndex = 0
    End Function

    ''' <summary>
    ''' Stages every row of _dt that is not deleted under the save's session (RowID) through _SP, which
    ''' takes @S + the first column, @ + each other column, @iRow and @SessionID.
    ''' </summary>
    Private Function SaveTmp(ByVal _dt As DataTable, ByVal _SP As String, ByVal _Cols() As String) As Boolean
        ' Sizes the name array for every column plus @iRow and @SessionID. With the 15 detail
        ' columns, indexes 0 to 14 take the column names, index 0 is then overwritten as @SRowID,
        ' index 15 is @iRow and index 16 is @SessionID.
        Dim _Names(_Cols.Length + 1) As String
        For i As Integer = 0 To _Cols.Length - 1
            _Names(i) = "@" & _Cols(i)
        Next
        _Names(0) = "@SRowID"
        _Names(_Cols.Length) = "@iRow"
        _Names(_Cols.Length + 1) = "@SessionID"
        Dim _iRow As Integer = 0
        ' Deleted rows are skipped and not counted, so @iRow numbers the remaining rows 1, 2, 3 in
        ' table order. The first failing call stops staging; rows already sent stay staged under
        ' the session.
        For Each _Row As DataRow In _dt.Rows
            If _Row.RowState = DataRowState.Deleted Then Continue For
            _iRow += 1
            Dim _Values(_Cols.Length + 1) As Object
            For i As Integer = 0 To _Cols.Length - 1
                _Values(i) = IIf(_dt.Columns.Contains(_Cols(i)), _Row(_Cols(i)), DBNull.Value)
            Next
            _Values(_Cols.Length) = _iRow
            _Values(_Cols.Length + 1) = RowID
            If Not JS_fExecuteNonQuery(_SP, _Names, _Values, True) Then Return False
        Next
        Return True
    End Function

    Private Function Save() As Boolean
        Save = False
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand
        Dim TRANS As SqlTransaction = Nothing
        Try
            CNN.Open()
            TRANS = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                .CommandTimeout = 0
                .Transaction = TRANS
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_spJournalEntry_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@SystemID", _SystemID)
                .Parameters.AddWithValue("@iData", JS_fIsNull(cmbiData.SelectedValue, 1))
                .Parameters.AddWithValue("@iApp", JS_fIsNull(cmbiApp.SelectedValue, 0))
                .Parameters.AddWithValue("@iStatus", JS_fIsNull(cmbiStatus.SelectedValue, 0))
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            TRANS.Commit()
            bds.EndEdit()
            Save = True
        Catch ex As Exception
            ' The rollback has its own Try so that its failure cannot hide the original error
            ' shown next. This includes the case where opening failed and TRANS is still Nothing.
            Try
                TRANS.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' In view mode, opens the number-change dialog with the current number as both old and new,
    ''' and copies back the new one on OK. In other modes, generates a number through AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = JS_eStatus.View Then
            With New JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' With manual numbering, the number field is only required to be filled. When editing, the
    ''' number is kept. Otherwise JS_Automatic builds a number from the branch, data type,
    ''' transaction, object and date, and its AutomaticText goes into the field's Tag for Save to
    ''' send. On failure both are cleared and False is returned.
    ''' </summary>
    Private Function AutoID() As Boolean
        AutoID = True
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        ' An entry being edited keeps its number.
        If Status = JS_eStatus.Edit Then Return True
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = JS_fIsNull(cmbiData.SelectedValue, 1)
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                Return False
            End If
        End With
    End Function
#End Region

#Region "Detail"
    ''' <summary>
    ''' Adds a line filled from the header: the header object, the job, cost and analysis codes of
    ''' the chosen profile, and the memo as remarks.
    ''' </summary>
    Private Sub DataAddRowD()
        JS_sDataAddRow(_dtDetail)
        With _dtDetail.Rows(_dtDetail.Rows.Count - 1)
            .Item("ObjectID") = cmbObjectID.Text
            .Item("JobID") = cmbProfileID.ColValue("JobID")
            .Item("CostID") = cmbProfileID.ColValue("CostID")
            .Item("ACode1ID") = cmbProfileID.ColValue("ACode1ID")
            .Item("ACode2ID") = cmbProfileID.ColValue("ACode2ID")
            .Item("ACode3ID") = cmbProfileID.ColValue("ACode3ID")
            .Item("ACode4ID") = cmbProfileID.ColValue("ACode4ID")
            .Item("ACode5ID") = cmbProfileID.ColValue("ACode5ID")
            .Item("Remarks") = txtMemoVN.Text
        End With
    End Sub

    ''' <summary>
    ''' Adds an invoice line filled from the header object, with its ID, name, address and tax code,
    ''' and the memo as remarks.
    ''' </summary>
    Private Sub DataAddRowV()
        JS_sDataAddRow(_dtVAT)
        With _dtVAT.Rows(_dtVAT.Rows.Count - 1)
            .Item("InvObjectID") = cmbObjectID.Text
            .Item("InvName") = cmbObjectID.ColValue("ObjectName")
            .Item("InvAddress") = cmbObjectID.ColValue("Address")
            .Item("TaxCode") = cmbObjectID.ColValue("TaxCode")
            .Item("InvRemarks") = txtMemoVN.Text
        End With
    End Sub

    ''' <summary>
    ''' The VAT of an invoice line: BaseAmtVAT from its VAT code and BaseAmtBefVAT. A BaseAmtVAT typed in
    ''' stays as typed.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        If _ColName = "BaseAmtVAT" Then Exit Sub
        With dgvVAT
            Dim _VAT As New JS_VATCalc
            ' A missing VAT code is sent as empty text and a missing base amount as 0.
            _VAT.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
            _VAT.AmtCalcVAT = JS_fIsNull(.Item("BaseAmtBefVAT", _iRow).Value, 0)
            _VAT.IsOrgl = False
            _VAT.Calc()
            .Item("BaseAmtVAT", _iRow).Value = _VAT.AmtVAT
        End With
    End Sub

    ''' <summary>
    ''' Writing the other amount raises this handler again, and _IsCalculating makes that nested
    ''' call return at once. For example, typing a Debit of 200 on a line with a Credit of 50 sets
    ''' the Credit to 0. Typing 0 leaves the other amount unchanged.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        ' A line carries either a debit or a credit: entering one clears the other.
        With dgvDetail
            If _IsCalculating Then Exit Sub
            _IsCalculating = True
            Select Case .Columns(e.ColumnIndex).Name
                Case "Debit" : If .Item("Debit", e.RowIndex).Value <> 0 Then .Item("Credit", e.RowIndex).Value = 0
                Case "Credit" : If .Item("Credit", e.RowIndex).Value <> 0 Then .Item("Debit", e.RowIndex).Value = 0
            End Select
            _IsCalculating = False
        End With
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' A new line is added from the last line once it has an account and an amount.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("AccountID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            If .Item("Debit", e.RowIndex).Value = 0 AndAlso .Item("Credit", e.RowIndex).Value = 0 Then Exit Sub
            DataAddRowD()
        End With
    End Sub
#End Region

End Class
