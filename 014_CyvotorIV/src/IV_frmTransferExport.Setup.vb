' Sets up a transfer-export document form. It configures a read-only header list grid and an
' editable detail grid, binds the header controls to the shared binding source bds, and wires tab,
' key and status-button events. Me_Load builds the transaction helpers and fills the lookup
' combos, then calls Grid, GridDetail, dgvList.Find and Bind in that order, so the columns and
' filters exist before rows are fetched and bound. When Status is above 1, most handlers skip work
' or keep the list tab from being shown. Detail rows are reloaded from the bound MRowID label,
' either when the detail tab is selected or when that label's text changes.
#Region "Imports"
Imports Cyvotor.Libs
Imports Cyvotor.ALL
#End Region

Partial Public Class IV_frmTransferExport
    Inherits Cyvotor.Libs.JS_Form

#Region "Declarations"
#End Region

#Region "Methods"
    ''' <summary>
    ''' Builds the list columns under the MenuID layout key and sets its two filter strings.
    ''' SQLNoRow chooses which rows the list opens with, and SQLException is a condition held for
    ''' every search.
    ''' </summary>
    Private Sub Grid()
        Dim dgvl As New Libs.JS_GridCol(MenuID, dgvList)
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
            ' _AP.OpenListID picks the opening filter. "01" limits the list to documents dated
            ' today, "02" to the current period, and any other value falls back to a DocumentID
            ' condition.
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" + Libs.Funs.JS_fCDate(Today) + ")"
                Case "02"
                    .SQLNoRow = "(G.PeriodID='" + _AP.PeriodID + "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' OpenMRowID reuses SQLException as the start of its WHERE clause, so anything added
            ' here also narrows drill-down lookups.
            .SQLException = "(G.TransID='" + TransID + "')"
            ' When iPri is above 1, the list is further limited to documents created by the
            ' signed-in user.
            If iPri > 1 Then
                .SQLException = .SQLException + " AND (G.CreatorID='" + Common.JS_UserID + "')"
            End If
        End With
    End Sub
    Private Sub GridDetail()
        ' The detail grid uses MenuID & "D" as its column layout key, so its layout is stored
        ' apart from the header list's.
        Dim dgvld As New Libs.JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
            ' LocationID2 is looked up by name, so the layout for MenuID & "D" must define that
            ' column or this line fails.
            dgvDetail.Columns("LocationID2").Visible = False
        End With
        Dim cbi As JS_GridColComboEx = dgvDetail.Columns("ItemID")
        JS_sItemList(cbi, 4)

        Dim cbc As JS_GridColComboEx = dgvDetail.Columns("ColorID")
        JS_sCFColorList(cbc, "", True)

        ' The two store columns draw on different iStore filters ("0,1,5,6,7" against "4"). As a
        ' result, a store listed for StoreID1 is never listed for StoreID2.
        Dim cbs1 As JS_GridColComboEx = dgvDetail.Columns("StoreID1")
        JS_sCFStoreList(cbs1, "(iStore IN (0,1,5,6,7))", False, True, True)
        Dim cbs2 As JS_GridColComboEx = dgvDetail.Columns("StoreID2")
        JS_sCFStoreList(cbs2, "(iStore IN (4))", False, True, True)

        ' Both inventory account columns get the same IsInv=1 account list.
        Dim cba1 As JS_GridColComboEx = dgvDetail.Columns("InvAcctID1")
        JS_sCFAccountList(cba1, "(IsInv=1)", True, True)
        Dim cba2 As JS_GridColComboEx = dgvDetail.Columns("InvAcctID2")
        JS_sCFAccountList(cba2, "(IsInv=1)", True, True)
    End Sub
    ''' <summary>
    ''' Each binding has formatting enabled. The lblMRowID binding matters beyond display: moving
    ''' the current row in bds changes its text, which fires lblMRowID_TextChanged and reloads the
    ''' detail rows.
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
        cmbITBranchID.DataBindings.Add(New Binding("Text", bds, "ITBranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        nudiData.DataBindings.Add(New Binding("Value", bds, "iData", True))
        nudiApp.DataBindings.Add(New Binding("Value", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Value", bds, "iStatus", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
        cmbTransporterID.DataBindings.Add(New Binding("Text", bds, "TransporterID", True))
        txtInvForm.DataBindings.Add(New Binding("Text", bds, "InvForm", True))
        txtInvSeri.DataBindings.Add(New Binding("Text", bds, "InvSeri", True))
        nudInvValue.DataBindings.Add(New Binding("Text", bds, "InvValue", True))

        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevTruck.DataBindings.Add(New Binding("Text", bds, "DevTruck", True))
        txtDevDriver.DataBindings.Add(New Binding("Text", bds, "DevDriver", True))

        chkIsFixedCost.DataBindings.Add(New Binding("Checked", bds, "IsFixedCost", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Sets the action bar status to 1 when bds holds at least one row and to 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' On the first activation, every tab of the three tab controls is selected once before tab 0
    ''' is restored; _ControlCreated limits this to one pass. OpenMRowID runs on every activation,
    ''' so a pending drill-down is caught however the form comes to the front.
    ''' </summary>
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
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
        OpenMRowID()
    End Sub
    ''' <summary>
    ''' Opens the row requested through MenuRun. It acts only when Status is 1 or less and MenuRun
    ''' reports a pending drill-down, and it clears that flag before searching so the next
    ''' activation does not search again.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim SQLRowID As String = dgvList.SQLException
        Dim strSearch As String
        ' Example: with SQLException "(G.TransID='T')" and RowID "R", the search becomes " WHERE
        ' (G.TransID='T') AND (G.MRowID='R')". With an empty SQLException, only the MRowID
        ' condition is used.
        If SQLRowID.Equals("") Then
            strSearch = " WHERE (G.MRowID='" + MenuRun.RowID + "')"
        Else
            strSearch = " WHERE " + SQLRowID + " AND (G.MRowID='" + MenuRun.RowID + "')"
        End If
        Find(strSearch, "")
        ' Switches to the detail tab, whose SelectedTabChanged handler loads the detail rows of
        ' the row just found.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The transaction, entry and stamp helpers are all keyed by TransID. _Entry is also handed
        ' to the status button later in ButtonStatus.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        ' The ITBranchID combo is filled with both flags False, unlike BranchID.
        JS_sAPBranchList(cmbITBranchID, "", False, False)
        JS_sObjectList(cmbObjectID, 2, 0)
        JS_sCFTransporterList(cmbTransporterID)

        JS_sCFJobList(cmbJobID, "", True, True)
        JS_sCFCostList(cmbCostID, "", True, True)
        JS_sCFACode1List(cmbACode1ID, "", True, True)
        JS_sCFACode2List(cmbACode2ID, "", True, True)
        JS_sCFACode3List(cmbACode3ID, "", True, True)
        JS_sCFACode4List(cmbACode4ID, "", True, True)
        JS_sCFACode5List(cmbACode5ID, "", True, True)
        Grid()
        GridDetail()
        ' Fetches the list rows before Bind, so the bound controls pick up a current row as soon
        ' as they are attached.
        dgvList.Find()
        Bind()
        'Menu Add
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", Keys.Control Or Keys.S)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", Keys.Control Or Keys.G)
        ButtonStatus()
        'Format
        nudInvValue.Minimum = 0
        nudInvValue.ThousandsSeparator = False
        nudiData.Minimum = 0
        ' nudiData is made editable only when the application is not set to dual-book mode.
        If Not _AP.IsDualBook Then
            nudiData.LockedEdit = False
        End If
        ' The ISID and Confirm buttons appear only when AP_clsConfig reports the "IS" and "IME"
        ' features as visible.
        Dim cls As New AP_clsConfig
        btnISID.Visible = cls.IsVisible("IS")
        btnConfirm.Visible = cls.IsVisible("IME")
    End Sub
    ''' <summary>
    ''' Ctrl+1 to Ctrl+5 switch tabs, and Ctrl+1 is ignored while Status is above 1. For Ctrl+7 the
    ''' handler only checks whether btnISID is enabled and takes no further action.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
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
                Case Keys.D7, Keys.NumPad7
                    If Not btnISID.Enabled Then Exit Sub
            End Select
        End If
    End Sub
    ''' <summary>
    ''' While Status is above 1, any move to the list tab is sent back to the detail tab. Selecting
    ''' the detail tab reloads the detail rows for the current MRowID only when Status is 1 or less.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(sender As System.Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
    ''' <summary>
    ''' LockEntry runs on every row change, but the detail rows are loaded only while the detail tab
    ''' is showing. Otherwise they are loaded later, when that tab is selected.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' Creates the status button as an extra tab on SuperTabControl1, wired to the shared _Entry.
    ''' ItemClick and ExpandChange both go to ButtonStatus_Click, which acts on the sender's Tag.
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
    ''' Dispatches on sender.Tag. A tag that matches no case, such as an expand event, only calls
    ''' LockEntry at the end.
    ''' </summary>
    Private Sub ButtonStatus_Click(sender As Object, e As EventArgs)
        Dim be As Boolean
        Select Case sender.Tag
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                ' The first argument to _Entry.Update selects the flag (2 for closed, 3 for
                ' locked) and the second sets it or clears it. The list cell of the current row is
                ' changed only when Update returns True, so the grid follows the stored state
                ' without a requery.
                be = _Entry.Update(2, 1)
                If be Then
                    dgvList("IsClosed", dgvList.CurrentRow.Index).Value = True
                End If
            Case "OP"
                be = _Entry.Update(2, 0)
                If be Then
                    dgvList("IsClosed", dgvList.CurrentRow.Index).Value = False
                End If
            Case "LK"
                be = _Entry.Update(3, 1)
                If be Then
                    dgvList("IsLocked", dgvList.CurrentRow.Index).Value = True
                End If
            Case "UL"
                be = _Entry.Update(3, 0)
                If be Then
                    dgvList("IsLocked", dgvList.CurrentRow.Index).Value = False
                End If
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                ' The attachment dialog is keyed by the current MRowID and shows the document
                ' number. The form switches to the detail tab first so that these values belong to
                ' the selected row.
                Dim frmf As New JS_frmFileEmbedList
                With frmf
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
                frmf = Nothing

            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                ' The message dialog takes the form title, MRowID, document number and Vietnamese
                ' memo as its subject.
                Dim frm As New UT_frmMessage
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
                frm = Nothing
        End Select
        ' LockEntry runs after every branch, so the entry's lock state is refreshed after any
        ' status change.
        LockEntry()
    End Sub
#End Region

End Class
