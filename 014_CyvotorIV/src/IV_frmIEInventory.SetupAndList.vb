' Runs the list and detail screen of an inventory entry, where the header fields are bound to bds,
' the list grid shows search results and dgvDetail shows the lines of the current entry. Me_Load
' creates the _Trans, _Entry and _Stamp helpers for TransID, fills the combos, builds both grids,
' binds the header and adds the status button. Find reloads _dt through a stored procedure and
' points bds, dgvList and the action bar at it. Moving to another row changes lblMRowID through
' its binding, which calls LockEntry and, on the detail tab, LoadDetail. While Status is above 1,
' handlers keep the form on tab 1 and skip reloads.
Imports DevComponents.DotNetBar
Partial Public Class IV_frmIEInventory
    Inherits Libs.JS_Form
#Region "Standard Features"
#End Region

#Region "Lưới (Grid)"
    ''' <summary>
    ''' Makes dgvDetail editable with a summary bar and Enter moving to the next cell, then fills
    ''' the lookup list of each combo column. Each column is fetched by name and cast with CType, so
    ''' a column of another type throws InvalidCastException.
    ''' </summary>
    Private Sub GridDetail()
        Dim _gridCol As New Libs.JS_GridCol(MenuID & "D", dgvDetail)

        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            .IsViewUM = True
        End With
        Dim _itemID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ItemID"), Libs.JS_GridColComboEx)
        Dim _colorID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ColorID"), Libs.JS_GridColComboEx)
        Dim _storeID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("StoreID"), Libs.JS_GridColComboEx)
        Dim _invAcctID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("InvAcctID"), Libs.JS_GridColComboEx)
        Dim _offAcctID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("OffAcctID"), Libs.JS_GridColComboEx)
        Dim _jobID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("JobID"), Libs.JS_GridColComboEx)
        Dim _costID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("CostID"), Libs.JS_GridColComboEx)
        Dim _aCode1ID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ACode1ID"), Libs.JS_GridColComboEx)
        Dim _aCode2ID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ACode2ID"), Libs.JS_GridColComboEx)
        Dim _aCode3ID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ACode3ID"), Libs.JS_GridColComboEx)
        Dim _aCode4ID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ACode4ID"), Libs.JS_GridColComboEx)
        Dim _aCode5ID As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ACode5ID"), Libs.JS_GridColComboEx)

        Libs.DataLoad.JS_sItemList(_itemID, 4)
        Libs.ComboCF.JS_sCFColorList(_colorID, "", True)
        ' Filter strings go through as conditions on the lookup data, and the store list keeps
        ' only the listed iStore codes.
        Libs.ComboCF.JS_sCFStoreList(_storeID, "(iStore IN (0,1,5,6,7,8))", False, True, True)

        ' The inventory account column offers accounts with IsInv=1. The offset column offers
        ' accounts that have neither flag, plus any AccountID starting with "00"; for example
        ' "0012" qualifies even if IsInv=1.
        Libs.ComboCF.JS_sCFAccountList(_invAcctID, "(IsInv=1)", True, True)
        Libs.ComboCF.JS_sCFAccountList(_offAcctID, "(((IsInv=0) AND (IsCash=0)) OR (AccountID LIKE '00%'))", True, True)

        Libs.ComboCF.JS_sCFJobList(_jobID, "", True, True)
        Libs.ComboCF.JS_sCFCostList(_costID, "", True, True)
        Libs.ComboCF.JS_sCFACode1List(_aCode1ID, "", True, True)
        Libs.ComboCF.JS_sCFACode2List(_aCode2ID, "", True, True)
        Libs.ComboCF.JS_sCFACode3List(_aCode3ID, "", True, True)
        Libs.ComboCF.JS_sCFACode4List(_aCode4ID, "", True, True)
        Libs.ComboCF.JS_sCFACode5List(_aCode5ID, "", True, True)
    End Sub
#End Region

#Region "Link, Bind & Lock Text"
    ''' <summary>
    ''' Binds header controls to bds columns with formatting enabled, so changing bds.Position
    ''' rewrites every control, including lblMRowID. It is called once, because binding the same
    ''' property of a control twice raises ArgumentException.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblIRSMRowID.DataBindings.Add(New Binding("Text", bds, "IRSMRowID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        nudiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        nudiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))

        cmbTransporterID.DataBindings.Add(New Binding("Text", bds, "TransporterID", True))
        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevTruck.DataBindings.Add(New Binding("Text", bds, "DevTruck", True))
        txtDevDriver.DataBindings.Add(New Binding("Text", bds, "DevDriver", True))
        txtSystemID.DataBindings.Add(New Binding("Text", bds, "SystemID", True))
        chkIsFixedCost.DataBindings.Add(New Binding("Checked", bds, "IsFixedCost", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub

    ''' <summary>
    ''' Gives the action bar Status 1 when the search returned at least one row and 0 when it
    ''' returned none; Find calls it after rebinding.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

    ''' <summary>
    ''' On the first activation each tab is selected in turn and the form then returns to the first
    ''' tab, so the controls on every page have been shown once. _ControlCreated limits this to one
    ''' pass.
    ''' </summary>
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 3
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' Runs on every activation but acts only when a drill-down request is pending.
        OpenMRowID()
    End Sub
    ''' <summary>
    ''' Opens one entry that another screen asked for through MenuRun. It clears the list grid's
    ''' search, filters the search to that MRowID and shows the detail tab. It does nothing while
    ''' Status is above 1 or when no request is pending.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        ' The flag is cleared before the search, so the next activation does not repeat it.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim _where As String = dgvList.SQLException
        ' With no grid filter, RowID X gives " WHERE (G.MRowID='X')". Otherwise the result is "
        ' WHERE <filter> AND (G.MRowID='X')". Quotes are doubled, so A'B becomes 'A''B' and stays
        ' one SQL literal.
        If _where.Equals("") Then
            _where = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            _where = " WHERE " & _where & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(_where, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' The order matters: ButtonStatus needs _Entry, and the grid columns must exist before the
    ''' lists are filled and data arrives.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        _Trans = New Libs.JS_Trans(TransID)
        _Entry = New Libs.JS_Entry(TransID)
        _Stamp = New Libs.JS_Stamp(TransID)

        Libs.ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        Libs.ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)

        Libs.DataLoad.JS_sObjectList(cmbObjectID, 2, 0)
        Libs.ComboCF.JS_sCFTransporterList(cmbTransporterID)

        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ' TransID "IE" shows btnBOM1 and btnIST, while "II" shows btnBOM2 instead.
        btnBOM1.Visible = TransID.Equals("IE")
        btnBOM2.Visible = TransID.Equals("II")
        btnIST.Visible = TransID.Equals("IE")
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", eShortcut.CtrlS)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", eShortcut.CtrlG)
        ButtonStatus()
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False
        nudiData.Minimum = 0
        Dim _cls As New Libs.AP_clsConfig
        ' IIf calls both IsVisible methods every time and returns an Object that is converted to
        ' Boolean. For "IE" the keys "IS" and "IME" decide, and any other TransID uses "IR" and
        ' "IMI".
        btnIRS.Visible = IIf(TransID.Equals("IE"), _cls.IsVisible("IS"), _cls.IsVisible("IR"))
        btnConfirm.Visible = IIf(TransID.Equals("IE"), _cls.IsVisible("IME"), _cls.IsVisible("IMI"))

    End Sub

    ''' <summary>
    ''' Ctrl with a digit switches tabs. Ctrl+1 (the list) is refused while Status is above 1, and
    ''' Ctrl+3 to Ctrl+5 pick pages of SuperTabControl2.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Not e.Control Then Exit Sub
        Select Case e.KeyCode
            Case Keys.D1, Keys.NumPad1
                If Status > 1 Then Exit Sub
                SuperTabControl1.SelectedTabIndex = 0
            Case Keys.D2, Keys.NumPad2
                SuperTabControl1.SelectedTabIndex = 1
            Case Keys.D3, Keys.NumPad3
                SuperTabControl2.SelectedTabIndex = 0
            Case Keys.D4, Keys.NumPad4
                SuperTabControl2.SelectedTabIndex = 1
            Case Keys.D5, Keys.NumPad5
                SuperTabControl2.SelectedTabIndex = 2
            Case Keys.D6, Keys.NumPad6
                If Not btnIRS.Enabled Then Exit Sub
            Case Keys.D7, Keys.NumPad7
        End Select
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While Status is above 1, choosing tab 0 bounces back to tab 1. That re-raises this
        ' event, which then stops at the next Status check.
        If Status > 1 Then If SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        ' Entering the detail tab reloads the lines of the current MRowID. This is skipped while
        ' Status is above 1, so rows already in dgvDetail are not replaced.
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Raised when the binding moves to another row or when Find clears the label. It refreshes the
    ''' entry's permissions, and reloads the lines only when the detail tab is showing.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Builds the status button over _Entry and adds it as a tab. Item clicks and expand changes
    ''' both go to ButtonStatus_Click; a sender whose Tag matches no case only triggers LockEntry.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New Libs.JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's Tag through late binding. "CL"/"OP" write 1/0 to field 2
    ''' and "LK"/"UL" to field 3. Only when the update succeeds is the current list row's IsClosed
    ''' or IsLocked cell updated, keeping the list in step without another Find. These cases need
    ''' dgvList.CurrentRow to exist.
    ''' </summary>
    Private Sub ButtonStatus_Click(sender As Object, e As EventArgs)
        Select Case sender.Tag
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            ' "AT" and "MSG" first switch to the detail tab, which loads the lines, then open a
            ' modal dialog for the current entry and dispose it afterwards.
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New Cyvotor.ALL.JS_frmFileEmbedList
                f.MenuID = MenuID
                f.MenuAllow = MenuAllow
                f.EntryID = lblMRowID.Text
                f.EntryName = txtDocumentID.Text
                f.ShowDialog(Me)
                f.Dispose()
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New Cyvotor.ALL.UT_frmMessage
                f.MenuID = MenuID
                f.MenuAllow = MenuAllow
                f.MenuName = Me.Text
                f.EntryID = lblMRowID.Text
                f.DocID = txtDocumentID.Text
                f.Subject = txtMemoVN.Text
                f.ShowDialog(Me)
                f.Dispose()
        End Select
        LockEntry()
    End Sub
    ''' <summary>
    ''' When _Trans.iAppS is above 0, the approval log dialog starts from the current nudiApp value,
    ''' with Amount 0, and nudiApp takes whatever iAppStatus the dialog leaves. Otherwise _Entry
    ''' writes _iApp to field 1 directly, and nudiApp shows it only if that write succeeds.
    ''' </summary>
    Private Sub MultiApproval(_iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim f As New Cyvotor.ALL.AP_frmApprovedLog
            f.TransID = TransID
            f.MRowID = lblMRowID.Text
            f.BranchID = cmbBranchID.Text
            f.DocumentID = txtDocumentID.Text
            f.iAppStatus = nudiApp.Value
            f.Amount = 0
            f.ShowDialog()
            nudiApp.Value = CInt(f.iAppStatus)
            f.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub
    ''' <summary>
    ''' Reloads the entry state for the current MRowID using the form's Status and MenuAllow, then
    ''' shows iStatus and iApp and sets delete and edit. A non-empty SystemID turns editing off.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            If Not txtSystemID.Text.Equals("") Then
                JS_ActionBar1.EditEnable = False
            Else
                JS_ActionBar1.EditEnable = .CanEdit
            End If
            ' Without a leading dot, CanEdit and CanRL here are the form's own members, not
            ' _Entry's. This branch also overrides the SystemID rule: with SystemID set, iStatus 1
            ' and both members true, editing ends up enabled.
            If nudiStatus.Value > 0 Then
                JS_ActionBar1.DelEnable = False
                JS_ActionBar1.EditEnable = CanEdit AndAlso CanRL
                LockCell()
            End If
        End With
    End Sub

    Private Sub dgvList_AdvMenuClick(sender As Object, e As EventArgs) Handles dgvList.AdvMenuClick
        Dim f As New Cyvotor.ALL.JS_frmAdvFind
        f.SearchID = MenuID
        ' On OK, the grid's own filter goes in as Where1 and the advanced dialog's condition as
        ' Where2.
        If (f.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then Find(dgvList.SQLWhere, f.SQLWhere)
        f.Dispose()
    End Sub

    Private Sub dgvList_FindClick(sender As Object, e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(sender As Object, e As EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' A right-click on a DocumentID or ObjectID cell opens a jump menu at the mouse position.
    ''' Header clicks (index -1), other buttons and a missing current cell are ignored.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim _name As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _name
            Case "DocumentID", "ObjectID"
                Dim _cls As New Libs.JS_MenuRun
                With _cls
                    ' RowID, EntryID and the dates come from the clicked row.
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)("MRowID").ToString
                    .EntryID = dgvList.Item(_name, e.RowIndex).Value
                    ' The row's DocumentDate is used as both Date1 and Date2, so the range covers
                    ' that single date.
                    .Date1 = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)("DocumentDate")
                    .Date2 = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)("DocumentDate")
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case _name
                    Case "DocumentID"
                        With _cls
                            .ModuleID = "IV"
                            .MenuID = "IE"
                        End With
                    Case "ObjectID"
                        With _cls
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Cyvotor.ALL.MenuAll.JS_MenuFR(_cls)
        End Select
    End Sub

    ''' <summary>
    ''' Clearing lblMRowID first fires its TextChanged handler with an empty ID. If the session
    ''' record keyed by RowID cannot be saved, the search stops and the old results stay bound with
    ''' no current ID.
    ''' </summary>
    Private Sub Find(_Where1 As String, _Where2 As String)
        lblMRowID.Text = ""
        Dim _key() As String
        Dim _obj() As Object
        Dim _Session As New Libs.JS_Session
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _key = New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        _obj = New Object() {RowID, _Where1, _Where2, Libs.Common.JS_OutputName}
        ' The stored procedure receives the session ID and both filter fragments. Its table
        ' replaces _dt and is bound to bds, the action bar and the list grid, then LockEdit sets
        ' the bar from the row count.
        _dt = Libs.Data.JS_fReturnDataTable("IV_spIEInventory_Find", _key, _obj, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' Replaces the detail grid's source with the lines of _MRowID and reads the stamp of the ID
    ''' shown in lblMRowID. Every caller passes that same label, so the two match.
    ''' </summary>
    Private Sub LoadDetail(_MRowID As String)
        _dtD = Libs.Data.JS_fReturnDataTable("IV_spIEInventoryDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        LockCell()
    End Sub
    ''' <summary>
    ''' Calls the per-row LockCell for each index from 0 to RowCount - 1; an empty grid does
    ''' nothing.
    ''' </summary>
    Private Sub LockCell()
        Dim _i As Integer
        With dgvDetail
            For _i = 0 To .RowCount - 1
                LockCell(_i)
            Next
        End With
    End Sub
End Class
