' Sets up a document form with a read-only list grid, two editable detail grids and header
' controls that share one BindingSource, bds. Me_Load builds the lookups, grids, bindings and
' status button, and Find refreshes the list by filling _dt from a stored procedure and binding it
' to bds, the action bar and dgvList. When the current record changes, lblMRowID's bound text
' changes, which runs LockEntry and, if the detail tab is showing, LoadDetail. Status-button
' actions update flags through _Entry and then call LockEntry again. Status above 1 keeps the user
' on the detail tab and stops detail reloads.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL


Partial Public Class IV_frmCombine
    Inherits JS_Form

    ''' <summary>
    ''' Builds the list grid's filters. SQLNoRow is chosen from _AP.OpenListID: "01" shows today's
    ''' documents, "02" shows the current period, and any other value matches DocumentID=''.
    ''' SQLException always limits the list to TransID 'IC'. When iPri is above 1 it also limits the
    ''' list to the current user's documents, so with user O'Neil it ends with
    ''' (G.CreatorID='O''Neil').
    ''' </summary>
    Private Sub Grid()
        Dim JS_Grid As JS_GridCol = New JS_GridCol(MenuID, dgvList)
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

            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                ' Single quotes are doubled so the value stays inside its SQL string literal.
                Case "02" : .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select

            .SQLException = "(G.TransID='IC')"

            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"

        End With
    End Sub
    ''' <summary>
    ''' The entry grid is editable and shows a summary bar. It uses the layout key MenuID &amp; "D",
    ''' which GridI shares.
    ''' </summary>
    Private Sub GridE()
        Dim JS_Grid As JS_GridCol = New JS_GridCol(MenuID & "D", dgvE)
        With dgvE
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = 1
            .CreatePanel()
        End With

        Dim JS_GridCbo As JS_GridColComboEx = dgvE.Columns("ItemID")
        JS_sItemList(JS_GridCbo, 4)
        Dim JS_GridCboA As JS_GridColComboEx = dgvE.Columns("ColorID")
        JS_sCFColorList(JS_GridCboA, "", True)

        Dim JS_GridCboC As JS_GridColComboEx = dgvE.Columns("StoreID")
        ' The store list is limited to iStore 0, 5 and 7, and the account list to inventory
        ' accounts (IsInv=1).
        JS_sCFStoreList(JS_GridCboC, "(iStore IN (0,5,7))", False, True, True)
        Dim JS_GridCboB As JS_GridColComboEx = dgvE.Columns("InvAcctID")
        JS_sCFAccountList(JS_GridCboB, "(IsInv=1)", True, True)

    End Sub
    ''' <summary>
    ''' Repeats GridE's settings and combo filters for dgvI, so a change to one grid's columns or
    ''' filters usually needs the same change here.
    ''' </summary>
    Private Sub GridI()
        Dim JS_Grid As JS_GridCol = New JS_GridCol(MenuID & "D", dgvI)
        With dgvI
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = 1
            .CreatePanel()
        End With

        Dim JS_GridCbo As JS_GridColComboEx = dgvI.Columns("ItemID")
        JS_sItemList(JS_GridCbo, 4)
        Dim JS_GridCboA As JS_GridColComboEx = dgvI.Columns("ColorID")
        JS_sCFColorList(JS_GridCboA, "", True)

        Dim JS_GridCboC As JS_GridColComboEx = dgvI.Columns("StoreID")
        JS_sCFStoreList(JS_GridCboC, "(iStore IN (0,5,7))", False, True, True)
        Dim JS_GridCboB As JS_GridColComboEx = dgvI.Columns("InvAcctID")
        JS_sCFAccountList(JS_GridCboB, "(IsInv=1)", True, True)

    End Sub

    ''' <summary>
    ''' Each binding passes True for formatting, so DBNull and type conversion are handled by the
    ''' binding. Because lblMRowID is bound to MRowID, every change of bds position changes its Text
    ''' and raises lblMRowID_TextChanged.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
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
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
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
    ''' Status 1 is set on the action bar only when bds holds at least one row, and 0 when the list
    ''' is empty.
    ''' </summary>
    Private Sub LockEdit()

        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation only, each listed tab is selected once and the form then returns
        ' to the first tab of each control. _ControlCreated keeps this from repeating.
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
        ' Runs on every activation so a drill-down request made while the form was open is still
        ' handled.
        OpenMRowID()
    End Sub
    ''' <summary>
    ''' Opens the record given by MenuRun.RowID. It runs only when the form is not editing and a
    ''' drill-down is pending.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub

        ' The flag is cleared first so later activations do not repeat the search.
        MenuRun.IsThrilldown = False

        dgvList.FindClear()
        Dim Where As String = dgvList.SQLException
        ' The list's fixed filter is kept so a drill-down cannot show rows the list itself hides.
        ' With SQLException "(G.TransID='IC')" and RowID X1, Where becomes " WHERE
        ' (G.TransID='IC') AND (G.MRowID='X1')".
        If Where.Equals("") Then
            Where = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            Where = " WHERE " & Where & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(Where, "")

        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' _Entry must exist before ButtonStatus runs, because the status button is given this
        ' instance.
        _Trans = New JS_Trans(TransID)

        _Entry = New JS_Entry(TransID)

        _Stamp = New JS_Stamp(TransID)

        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sObjectList(cmbObjectID, 2, 0)
        JS_sCFJobList(cmbJobID, "", True, True)
        JS_sCFCostList(cmbCostID, "", True, True)
        JS_sCFACode1List(cmbACode1ID, "", True, True)
        JS_sCFACode2List(cmbACode2ID, "", True, True)
        JS_sCFACode3List(cmbACode3ID, "", True, True)
        JS_sCFACode4List(cmbACode4ID, "", True, True)
        JS_sCFACode5List(cmbACode5ID, "", True, True)

        ' The grids are configured before dgvList.Find and Bind, so the filters and columns exist
        ' when data arrives.
        Grid()
        GridE()
        GridI()
        dgvList.Find()
        Bind()

        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)

        ButtonStatus()

        ' nudiData is made editable only when dual books are off. Its minimum is then set to 0.
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False

        nudiData.Minimum = 0

        Dim AP_clsConfig As New Cyvotor.Libs.AP_clsConfig
        ' The IR button is shown only when the configuration marks "IS" visible.
        btnIR.Visible = AP_clsConfig.IsVisible("IS")
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                ' Ctrl+1 returns to the list tab only when not editing. Ctrl+2 to Ctrl+5 select
                ' tabs directly.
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
                    ' Ctrl+6 stops here when btnIR is disabled.
                    If Not btnIR.Enabled Then Exit Sub

                Case Keys.D7

                Case Else : Exit Sub
            End Select
        End If
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While editing (Status above 1), the list tab is refused and the detail tab is selected
        ' again. That nested selection returns early through the Status check below.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            ' The detail grids are loaded for the current MRowID only when the detail tab opens
            ' outside edit mode.
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' Edit mode ignores the change so detail rows being edited are not reloaded.
        If Status > 1 Then Exit Sub

        LockEntry()

        ' On the list tab only the lock state is refreshed. The detail rows load later, when the
        ' detail tab is selected.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        ' Both ItemClick and ExpandChange go to one handler. A sender whose Tag matches no case
        ' only re-runs LockEntry.
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    Private Sub ButtonStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag is read late-bound from the sender and picks the action. AP approves (level 2) and
        ' RL releases (level 1) through MultiApproval.
        Select Case sender.Tag
            Case "AP" : MultiApproval(2)
            Case "RL" : MultiApproval(1)

            ' The first argument of _Entry.Update picks the flag: 2 for closed and 3 for locked.
            ' The list cell of the current row is changed only when the update succeeds, so the
            ' grid matches the stored state without a reload.
            Case "CL" : If _Entry.Update(2, 1) Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = False

            Case "LK" : If _Entry.Update(3, 1) Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = False

            Case "AT"
                ' The detail tab is selected first so lblMRowID and txtDocumentID show the record
                ' the dialog is opened for.
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New JS_frmFileEmbedList
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With

            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New UT_frmMessage
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select

        ' Refreshes the status and buttons after any action, since approving, closing or locking
        ' can change what is allowed.
        LockEntry()
    End Sub
    Private Sub MultiApproval(ByVal _iApp As Byte)
        ' When iAppS is above 0, approval goes through the approval-log dialog. Its iAppStatus,
        ' read after the dialog closes and before Dispose, becomes the new nudiApp value.
        If _Trans.iAppS > 0 Then
            Dim frmAppLog As New AP_frmApprovedLog
            With frmAppLog
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value
                .Amount = 0
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            frmAppLog.Dispose()
        Else
            ' Single-step approval writes _iApp through flag 1, and nudiApp changes only when that
            ' write succeeds.
            If _Entry.Update(1, _iApp) Then
                nudiApp.Value = _iApp
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the entry's state for the current MRowID, using the form's Status and rights. The
    ''' entry's CanDel and CanEdit then enable Delete and Edit on the action bar.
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
        ' A status above 0 overrides the entry's values: Delete is disabled, Edit requires both
        ' CanEdit and CanRL, and LockCell runs.
        If nudiStatus.Value > 0 Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = (CanEdit AndAlso CanRL)

            LockCell()
        End If
    End Sub


    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New JS_frmAdvFind
        With frm
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The grid's own filter goes in as the first WHERE part and the advanced-search
                ' filter as the second.
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        frm.Dispose()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub

        ' Header cells (index -1) and buttons other than the right button are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim colName As String = dgvList.Columns(e.ColumnIndex).Name

        Select Case colName
            Case "DocumentID", "ObjectID"
                Dim MN As New JS_MenuRun
                With MN
                    ' MRowID and DocumentDate come from the bound DataRowView, so the menu gets
                    ' the row's data even for columns not shown. Both dates use the document date.
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)("MRowID").ToString
                    .EntryID = dgvList(colName, e.RowIndex).Value
                    .Date1 = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)("DocumentDate")
                    .Date2 = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)("DocumentDate")
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case colName
                    ' DocumentID opens menu IE of module IV, and ObjectID opens menu OBJ of module
                    ' DM.
                    Case "DocumentID" : MN.ModuleID = "IV" : MN.MenuID = "IE"
                    Case "ObjectID" : MN.ModuleID = "DM" : MN.MenuID = "OBJ"
                End Select
                ALL.JS_MenuFR(MN)
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the list. The branch session for RowID is saved first, with CodeID "%" and iAllow 1,
    ''' and if Save12 fails the current list is left unchanged.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim JS_Session As New JS_Session
        With JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        ' lblMRowID is cleared before the reload, so the first bound record after the reload always raises
        ' TextChanged, even when it has the same MRowID.
        lblMRowID.Text = ""

        Dim sParaName() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim aParaValue() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        ' The stored procedure receives the session ID, both WHERE parts and JS_OutputName. Its
        ' table becomes the shared source of bds, the action bar and dgvList.
        _dt = JS_fReturnDataTable("IV_spCombine_Find", sParaName, aParaValue, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds

        ' Updates the action bar for an empty or non-empty result.
        LockEdit()
    End Sub

End Class
