' The form lists finished-production documents and shows the selected one's header fields and
' detail grids. Find saves a branch session, then runs a stored procedure. The result table
' becomes the source of bds, which drives dgvList, the action bar and every control wired up in
' Bind. When the current row changes, lblMRowID changes. That refreshes the entry permissions
' through LockEntry and, on the detail tab, calls LoadDetail, which fills the F/S grids from one
' table split by IsCost, plus the M grid and the stamp. While Status is above 1, list navigation
' and row-driven reloads are skipped.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.FR


Partial Public Class OM_frmProcessingFinished
    Inherits JS_Form

#Region "Load"
    ''' <summary>
    ''' Binds each header control to the same-named column of the current bds row, with formatting
    ''' enabled. bds only gets its table in Find, so these bindings follow whatever list Find loads
    ''' later. The method must run only once, because WinForms rejects a second binding to the same
    ''' control property.
    ''' </summary>
    Private Sub Bind()
        lblPMID.DataBindings.Add(New Binding("Text", bds, "PMID", True))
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
        cmbDebtAcctID.DataBindings.Add(New Binding("Text", bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New Binding("Text", bds, "VATAcctID", True))

        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))

        txtInvForm.DataBindings.Add(New Binding("Text", bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New Binding("Text", bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New Binding("Text", bds, "InvSeri", True))
        nudInvValue.DataBindings.Add(New Binding("Value", bds, "InvValue", True))
        cldInvDate.DataBindings.Add(New Binding("Value", bds, "InvDate", True))
        txtInvName.DataBindings.Add(New Binding("Text", bds, "InvName", True))
        txtInvAddress.DataBindings.Add(New Binding("Text", bds, "InvAddress", True))
        txtTaxCode.DataBindings.Add(New Binding("Text", bds, "TaxCode", True))
        txtInvRemarks.DataBindings.Add(New Binding("Text", bds, "InvRemarks", True))
        chkIsNoneVAT.DataBindings.Add(New Binding("Checked", bds, "IsNoneVAT", True))
        chkIsHadOV.DataBindings.Add(New Binding("Checked", bds, "IsHadOV", True))
        chkIsPost.DataBindings.Add(New Binding("Checked", bds, "IsPost", True))
        chkIsFixedCostF.DataBindings.Add(New Binding("Checked", bds, "IsFixedCostF", True))
        chkIsFixedCostM.DataBindings.Add(New Binding("Checked", bds, "IsFixedCostM", True))
    End Sub

#End Region


#Region "Customize Design"
    ''' <summary>
    ''' Runs at the end of Find: the action bar gets status 1 when the new list has rows and 0 when
    ''' it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation only, each tab strip steps through all of its tabs and ends on
        ' the first one, so every tab has been shown once. The _ControlCreated flag keeps later
        ' activations from repeating this.
        If _ControlCreated = False Then
            'Design SuperTable
            sptList.SelectedTabIndex = 1
            sptCommon.SelectedTabIndex = 2
            sptCommon.SelectedTabIndex = 1
            sptCommon.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 2
            sptDetail.SelectedTabIndex = 1
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If

        ' Runs on every activation, but OpenMRowID acts only when a drill-down request is pending.
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Turns a pending MenuRun drill-down into a search for one document, then shows the detail
    ''' tab. The flag is cleared before searching so the next activation does not search again.
    ''' Single quotes in RowID are doubled to keep it inside the SQL literal, e.g. O'K becomes
    ''' (G.MRowID='O''K').
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then
            Exit Sub
        ElseIf Not MenuRun.IsThrilldown Then
            Exit Sub
        End If

        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim _Where As String = dgvList.SQLException
        ' With no grid restriction, the filter is just the MRowID test; otherwise the grid's
        ' clause is ANDed in front of it.
        If _Where.Equals("") Then
            _Where = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            _Where = " WHERE " & _Where & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(_Where, "")

        sptList.SelectedTabIndex = 1
    End Sub
#End Region

#Region "MeLoad"
    ''' <summary>
    ''' Order matters here. _Trans, _Entry and _Stamp are built from TransID before ButtonStatus
    ''' hands _Entry to the status button and before any detail load uses _Stamp. The combos are
    ''' filled and the grids set up before Bind attaches the controls to bds.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '---Declare Class Libs---
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        '------------------------

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        DataLoad.JS_sObjectList(cmbObjectID, 0, 2)

        ' The two account combos are the same list, filtered to debt accounts and VAT accounts
        ' respectively.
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
        GridF()
        GridS()
        GridM()
        dgvList.Find()
        Bind()

        ' Adds a print entry with key "GJ" and Ctrl+G as its shortcut.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)

        ButtonStatus()
        ' nudiData accepts 0 to 2, and LockedEdit is cleared only when the book is not dual.
        nudiData.Minimum = 0
        nudiData.Maximum = 2
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False
    End Sub
#End Region

#Region "Event Handles"
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+digit selects tabs across the three strips. Ctrl+1 (the list) is refused while
        ' Status is above 1. Ctrl+9, Ctrl+G and Ctrl+B call the button handlers directly, but only
        ' when that button is enabled, so keys and mouse obey the same rule.
        If e.Control = True Then 'Ctrl 
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Exit Sub
                    sptList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    sptList.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    sptCommon.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    sptCommon.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    sptDetail.SelectedTabIndex = 0
                Case Keys.D6, Keys.NumPad6
                    sptDetail.SelectedTabIndex = 1
                Case Keys.D7, Keys.NumPad7
                    sptDetail.SelectedTabIndex = 1
                Case Keys.D8, Keys.NumPad8
                    sptDetail.SelectedTabIndex = 2
                Case Keys.D9, Keys.NumPad9
                    If btnCalcM.Enabled = False Then Exit Sub
                    btnCalcM_Click(btnCalcM, New System.EventArgs)
                Case Keys.G
                    If btnPM.Enabled = False Then Exit Sub
                    btnPM_Click(btnPM, New System.EventArgs)
                Case Keys.B
                    If btnPMID.Enabled = False Then Exit Sub
                    btnPMID_Click(btnPMID, New System.EventArgs)
            End Select
        End If
    End Sub
#End Region

#Region "Things happen when select list"
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While Status is above 1, choosing the list tab (0) is pushed back to tab 1. Example:
        ' Status 2 and tab 0 give _bOpenRowID True, so the index becomes 1.
        Dim _bOpenRowID As Boolean = If(Status <= 1 OrElse sptList.SelectedTabIndex <> 0, False, True)
        If _bOpenRowID Then sptList.SelectedTabIndex = 1

        ' Details load only on tab 1 and only when Status is 1 or less.
        If sptList.SelectedTabIndex <> 1 Then Exit Sub
        If Status > 1 Then Exit Sub

        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Fires when bds moves to another row and when Find clears the label. Permissions are
    ''' refreshed for every row, but details are fetched only while the detail tab is showing, so
    ''' browsing the list does not query each row.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()

        If sptList.SelectedTabIndex = 0 Then Exit Sub

        LoadDetail(lblMRowID.Text)
    End Sub
#End Region

#Region "Multi Tick"
    ''' <summary>
    ''' Adds the status button as a tab of sptList. ItemClick and ExpandChange both go to one
    ''' handler, which dispatches on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton()
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)

        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is typed Object, so Tag is resolved late-bound and passed on as the action code.
        ButtonStatus(sender.Tag)
    End Sub
    ''' <summary>
    ''' AP and RL go through MultiApproval with 2 and 1. CL/OP and LK/UL write field 2 or 3 with 1
    ''' or 0 and mirror the result into the IsClosed or IsLocked cell of the grid's current row only
    ''' when Update returns True. AT and MSG switch to the detail tab before opening their dialogs
    ''' with the bound document values. Any other code only reaches LockEntry.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                Dim _iResult As Boolean = _Entry.Update(2, 1)
                If _iResult Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" 'Open
                Dim _iResult As Boolean = _Entry.Update(2, 0)
                If _iResult Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK"
                Dim _iResult As Boolean = _Entry.Update(3, 1)
                If _iResult Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" 'Unlock
                Dim _iResult As Boolean = _Entry.Update(3, 0)
                If _iResult Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                sptList.SelectedTabIndex = 1
                Dim frm As New JS_frmFileEmbedList()
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = CObj(txtDocumentID.Text)
                    .ShowDialog(Me)
                End With
            Case "MSG"
                sptList.SelectedTabIndex = 1
                Dim frm As New UT_frmMessage()
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = CObj(txtDocumentID.Text)
                    .Subject = CObj(txtMemoVN.Text)
                    .ShowDialog(Me)
                End With
        End Select
        ' Runs after every action so the action bar reflects the entry's new state.
        LockEntry()
    End Sub
    Private Sub MultiApproval(ByVal _iApp As Byte)
        ' If the transaction defines approval steps (iAppS above 0), the approval log dialog
        ' handles the change. It starts from the current iApp and Amount 0, and its iAppStatus is
        ' copied back whatever the dialog outcome. Otherwise _iApp is written directly, e.g. RL
        ' gives Update(1, 1), and nudiApp becomes 1 only when that succeeds.
        If _Trans.iAppS > 0 Then
            Dim frm As New AP_frmApprovedLog
            With frm
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = CObj(txtDocumentID.Text)
                .iAppStatus = CByte(nudiApp.Value)
                .Amount = 0
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            frm.Dispose()
        Else
            Dim _iResult As Boolean = _Entry.Update(1, _iApp)
            If _iResult Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Loads the entry for the current MRowID using the form's Status and MenuAllow, then copies
    ''' its iStatus, iApp and delete/edit rights to the form.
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

        ' These overrides must come after the entry's values or they would be overwritten. IsHadOV
        ' disables delete and edit outright. Any iStatus above 0 disables delete, allows edit only
        ' when CanEdit and CanRL are both true, and reapplies the per-row cell locks.
        If chkIsHadOV.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        ElseIf nudiStatus.Value > 0 Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = CanEdit AndAlso CanRL
            LockCell()
        End If

    End Sub
#End Region

#Region "dgvList"

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New JS_frmAdvFind
        With frm
            .SearchID = MenuID
            ' The advanced filter goes in as the second clause, after the grid's own SQLWhere.
            ' Cancelling leaves the list unchanged.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        frm.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' A right-click on a DocumentID or ObjectID cell opens a jump menu. EntryID comes from the
    ''' clicked cell, while RowID and both dates come from the bound current row. ModuleID and
    ''' MenuID then choose the target screen.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim _ColumnName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _ColumnName
            Case "DocumentID", "ObjectID"
                Dim frm As New Libs.JS_MenuRun
                With frm
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList(_ColumnName, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case _ColumnName
                    Case "DocumentID"
                        With frm
                            .ModuleID = "PM"
                            .MenuID = "PF"
                        End With
                    Case "ObjectID"
                        With frm
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                MenuAll.JS_MenuFR(frm)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' The branch session is saved first, and a failed Save12 aborts with the old list left in
    ''' place. The procedure then receives the session RowID, both where fragments and the output
    ''' name. The new table feeds bds, which the action bar and grid share, so every bound control
    ''' follows one current row.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then
                Exit Sub
            End If
        End With
        ' Clearing the label before rebinding raises its TextChanged, so permissions are
        ' recomputed from an empty ID before the new rows arrive.
        lblMRowID.Text = ""

        Dim _Parameter() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _Values() As Object = {RowID, _Where1, _Where2, Common.JS_OutputName}
        _dtList = JS_fReturnDataTable("PM_spProductionFinished_Find", _Parameter, _Values, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' The F table is fetched once and split between two grids, and the M rows go to dgvM. The
    ''' stamp is looked up from lblMRowID.Text, which callers also pass as _MRowID. LockCell must
    ''' come after all three grids are bound, because it walks their rows. _IsFChange is reset last,
    ''' so the loading itself does not count as a change.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtF = JS_fReturnDataTable("PM_spProductionFinishedF_Load", {"@MRowID"}, {_MRowID}, True)
        LoadDetailF()
        LoadDetailS()

        _dtM = JS_fReturnDataTable("PM_spProductionFinishedM_Load", {"@MRowID"}, {_MRowID}, True)
        dgvM.DataSource = _dtM

        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        LockCell()
        _IsFChange = False
    End Sub

    Private Sub LoadDetailF()
        ' The grid bar gets the whole _dtF, while dgvF shows only the rows whose IsCost is False.
        JS_GridBarF.Data = _dtF

        Dim dataView As New DataView
        Dim query = From _dtR In _dtF Where _dtR("IsCost") = False Select _dtR
        dataView = query.AsDataView()

        ' The grid is detached before the new view is attached, so no state from the previous view
        ' carries over.
        dgvF.DataSource = Nothing
        dgvF.DataSource = dataView
    End Sub

    Private Sub LoadDetailS()
        ' The counterpart of LoadDetailF: the IsCost True rows of the same _dtF go to dgvS, so
        ' together the two grids show the table split by IsCost.
        JS_GridBarS.Data = _dtF

        Dim dataView As New DataView
        Dim query = From _dtR In _dtF Where _dtR("IsCost") = True Select _dtR
        dataView = query.AsDataView()

        dgvS.DataSource = Nothing
        dgvS.DataSource = dataView
    End Sub

    ''' <summary>
    ''' Applies the per-row lock rules to every row of the F, S and M grids, using each grid's row
    ''' positions. It is called after a detail load and from LockEntry when iStatus is above 0.
    ''' </summary>
    Private Sub LockCell()
        For i As Integer = 0 To dgvF.RowCount - 1
            LockCellF(i)
        Next i
        For i As Integer = 0 To dgvS.RowCount - 1
            LockCellS(i)
        Next i
        For i As Integer = 0 To dgvM.RowCount - 1
            LockCellM(i)
        Next i
    End Sub
End Class
