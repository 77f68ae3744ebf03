Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL

Partial Public Class PI_frmPurchasingItem
    Inherits JS_Form

    ''' <summary>0 for purchases, 1 for purchase returns (PI_frmPurchasingReturn); saved as @IsPT.</summary>
    Protected IsPT As Byte = 0

#Region "Initial"

    ''' <summary>
    ''' Sets up the read-only master list grid. SQLNoRow picks the default filter from
    ''' _AP.OpenListID: "01" means today's document date, "02" means the current period, and any
    ''' other value matches an empty DocumentID. SQLException is a fixed filter on IsPT and TransID.
    ''' OpenMRowID later reads SQLException back as the start of its own WHERE clause.
    ''' </summary>
    Private Sub Grid()
        Dim JGrid As New JS_GridCol(MenuID, dgvList)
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
                Case "02"
                    ' Single quotes are doubled so the value stays inside the SQL string literal.
                    ' For example, a period A'B becomes 'A''B'.
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(P.IsPT=" & IsPT & ") AND (G.TransID='" & Replace(TransID, "'", "''") & "')"
            ' With iPri above 1 the list also keeps only documents whose CreatorID is the
            ' logged-in user.
            If iPri > 1 Then
                .SQLException = .SQLException & " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets up the editable detail grid. Its summary bar supplies the BaseAmtAftVAT total that
    ''' MultiApproval passes on, and Enter moves to the next cell. The combo columns are then
    ''' filled.
    ''' </summary>
    Private Sub GridDetail()
        Dim JG As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        Dim cmb As JS_GridColComboEx
        ' Each cast needs the named column to exist as a JS_GridColComboEx after JS_GridCol and
        ' CreatePanel. The store list is limited to iStore IN (0), and the VAT list to IsOutput=0.
        cmb = dgvDetail.Columns("ItemID") : DataLoad.JS_sItemList(cmb, 1)
        cmb = dgvDetail.Columns("ColorID") : ComboCF.JS_sCFColorList(cmb, "", True)
        cmb = dgvDetail.Columns("StoreID") : ComboCF.JS_sCFStoreList(cmb, "(iStore IN (0))", False, True, True)
        cmb = dgvDetail.Columns("VATID") : ComboCF.JS_sCFVATList(cmb, "(IsOutput=0)", True)
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of bds, all with formatting enabled. Because
    ''' lblMRowID follows MRowID, moving bds to another row changes that label and raises
    ''' lblMRowID_TextChanged, which reloads entry state and detail lines. WinForms rejects a second
    ''' binding on the same control property, so this must run only once; Me_Load calls it once,
    ''' after the grids are set up.
    ''' </summary>
    Private Sub Bind()
        ' These hidden labels carry keys that other methods read. MRowID is the entry key. StampID
        ' is compared in BefSave. IRSMRowID decides in LockCell whether item cells are locked.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblIRSMRowID.DataBindings.Add(New Binding("Text", bds, "IRSMRowID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldDebtDate.DataBindings.Add(New Binding("Value", bds, "DebtDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))

        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbVenObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbInvObjectID.DataBindings.Add(New Binding("Text", bds, "InvObjectID", True))
        cmbBuymanID.DataBindings.Add(New Binding("Text", bds, "BuymanID", True))
        cmbPaymentID.DataBindings.Add(New Binding("Text", bds, "PaymentID", True))
        cmbContractID.DataBindings.Add(New Binding("Text", bds, "ContractID", True))

        ' The three numeric controls are bound through Text rather than Value. LockEntry and
        ' MultiApproval write nudiStatus and nudiApp, so those values flow back into the bound
        ' row.
        nudiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        nudiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))

        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", bds, "OrglRate", True))

        cmbDebtAcctID.DataBindings.Add(New Binding("Text", bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New Binding("Text", bds, "VATAcctID", True))
        cmbTAXImpAcctID.DataBindings.Add(New Binding("Text", bds, "TAXImpAcctID", True))
        cmbVATImpAcctID.DataBindings.Add(New Binding("Text", bds, "VATImpAcctID", True))
        cmbExciseAcctID.DataBindings.Add(New Binding("Text", bds, "ExciseAcctID", True))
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
        txtInvBuyer.DataBindings.Add(New Binding("Text", bds, "InvBuyer", True))
        txtInvRemarks.DataBindings.Add(New Binding("Text", bds, "InvRemarks", True))
        txtInvMode.DataBindings.Add(New Binding("Text", bds, "InvMode", True))

        cmbTransporterID.DataBindings.Add(New Binding("Text", bds, "TransporterID", True))
        txtDevSINumber.DataBindings.Add(New Binding("Text", bds, "DevSINumber", True))
        cldDevSIDate.DataBindings.Add(New Binding("Value", bds, "DevSIDate", True))
        cmbDevNationID.DataBindings.Add(New Binding("Text", bds, "DevNationID", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevTruck.DataBindings.Add(New Binding("Text", bds, "DevTruck", True))
        txtDevDriver.DataBindings.Add(New Binding("Text", bds, "DevDriver", True))

        ' LockEntry reads IsHadVP and IsLocked to withhold edit and delete.
        chkIsNoneVAT.DataBindings.Add(New Binding("Checked", bds, "IsNoneVAT", True))
        chkIsImport.DataBindings.Add(New Binding("Checked", bds, "IsImport", True))
        chkIsHadVP.DataBindings.Add(New Binding("Checked", bds, "IsHadVP", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub

    ''' <summary>
    ''' The action bar gets status 1 when the list has rows and 0 when it is empty. Find and a
    ''' successful delete call this.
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
    ''' Runs on every activation. The tab cycle runs only once, guarded by _ControlCreated. The
    ''' drill-down check in OpenMRowID runs each time.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each tab is shown once on the first activation so its controls exist before they are used.
        If _ControlCreated = False Then
            sptList.SelectedTabIndex = 1
            ' Visiting the common tabs 3, 2, 1 and then 0 leaves tab 0 selected. sptList ends on
            ' tab 0, the list.
            sptCommon.SelectedTabIndex = 3 : sptCommon.SelectedTabIndex = 2
            sptCommon.SelectedTabIndex = 1 : sptCommon.SelectedTabIndex = 0
            sptItem.SelectedTabIndex = 0 : sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Opens the entry another menu asked for. It does nothing while adding or editing (Status
    ''' above 1), when there is no MenuRun, or when no drill-down is flagged.
    ''' </summary>
    Private Sub OpenMRowID()
        Dim SQLInherit As String
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub

        ' The flag is cleared before searching so later activations do not repeat the same
        ' drill-down.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        SQLInherit = dgvList.SQLException
        ' An empty RowID means the match is by document number instead of row key. For example,
        ' with SQLException "(P.IsPT=0) AND (G.TransID='X')", an empty RowID and EntryID "PN01",
        ' the result is " WHERE (P.IsPT=0) AND (G.TransID='X') AND (G.DocumentID='PN01')".
        If MenuRun.RowID.Equals("") Then
            SQLInherit = " WHERE " & If(SQLInherit.Equals(""), "", SQLInherit & " AND ") & "(G.DocumentID='" & Replace(MenuRun.EntryID, "'", "''") & "')"
        Else
            SQLInherit = " WHERE " & If(SQLInherit.Equals(""), "", SQLInherit & " AND ") & "(G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        ' Only the first Find argument is used. The detail tab is then opened for the entry found.
        Find(SQLInherit, "")
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Creates _Trans, _Entry and _Stamp keyed by TransID, which LockEntry, MultiApproval,
    ''' LoadDetail and BefSave rely on, and then fills the header combos. The order matters: the
    ''' grids are configured before dgvList.Find, Bind runs after them, and ButtonStatus adds the
    ''' status tab last.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        ' The vendor and invoice object combos use the same list arguments (0, 2); the buyer combo
        ' uses (0, 3).
        DataLoad.JS_sObjectList(cmbVenObjectID, 0, 2)
        DataLoad.JS_sObjectList(cmbInvObjectID, 0, 2)
        DataLoad.JS_sObjectList(cmbBuymanID, 0, 3)
        ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        ComboCF.JS_sCFNationList(cmbDevNationID, "", True)
        ComboCF.JS_sCFTransporterList(cmbTransporterID)

        ' The debt account list is limited to IsDebt=1 and the VAT account list to IsVAT=1. The
        ' other account lists are unfiltered.
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbTAXImpAcctID, "", True, True)
        ComboCF.JS_sCFAccountList(cmbVATImpAcctID, "", True, True)
        ComboCF.JS_sCFAccountList(cmbExciseAcctID, "", True, True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)

        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ButtonStatus()

        ' The tags "Copy" and "GJ" given here are the cases handled in JS_ActionBar1_SubItemClick.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", 131155)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", 131143) ' CTRL+G
        nudiData.Minimum = 0
        nudInvValue.Minimum = 0
        nudOrglRate.Minimum = 0
        ' The rate shows as many decimals as the _AP.DecRate setting.
        nudOrglRate.DecimalPlaces = _AP.DecRate
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False

        ' Configuration decides whether the PO and IR buttons show. Me_KeyDown checks the same
        ' Visible flags before running their shortcuts.
        Dim aAS As New AP_clsConfig
        btnPO.Visible = aAS.IsVisible("PO")
        btnPOID.Visible = aAS.IsVisible("PO")
        btnIR.Visible = aAS.IsVisible("IR")
    End Sub

    ''' <summary>
    ''' Ctrl shortcuts. Ctrl+1 opens the list (ignored while adding or editing) and Ctrl+2 the
    ''' detail. Ctrl+3 to Ctrl+5 select common tabs 0 to 2. Ctrl+6, Ctrl+7 and Ctrl+P act like
    ''' clicking PO, IR and POID, but only when that button is both enabled and visible.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Return
                    sptList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    sptList.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    sptCommon.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    sptCommon.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    sptCommon.SelectedTabIndex = 2
                Case Keys.D6, Keys.NumPad6
                    If Not btnPO.Enabled OrElse Not btnPO.Visible Then Return
                    btnPO_Click(btnPO, New System.EventArgs)
                Case Keys.D7, Keys.NumPad7
                    If Not btnIR.Enabled OrElse Not btnIR.Visible Then Return
                    btnIR_Click(btnIR, New System.EventArgs)
                Case Keys.P
                    If Not btnPOID.Enabled OrElse Not btnPOID.Visible Then Return
                    btnPOID_Click(btnPOID, New System.EventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While adding or editing, a move to the list tab is pushed back to tab 1; setting the index
    ''' here raises this handler again. Outside add or edit, opening tab 1 reloads the lines of the
    ''' current MRowID.
    ''' </summary>
    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 Then
            If Status > 1 Then Return
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fires when moving through bds changes the bound label and when code sets it in Find, Add or
    ''' Copy. While adding or editing it does nothing, so a fresh ID from JS_NewID is not looked up.
    ''' On the list tab only the entry state is refreshed; the detail is loaded later by the tab
    ''' change.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

#End Region

#Region "Status"

    ''' <summary>
    ''' Adds the status button as a tab on sptList. Both ItemClick and ExpandChange go to
    ''' ButtonStatus_Click, which dispatches on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The Tag of the clicked item is read late-bound and turned into the action code.
        ButtonStatus(CStr(sender.Tag))
    End Sub

    ''' <summary>
    ''' AP and RL set the approval level to 2 and 1 through MultiApproval. CL/OP and LK/UL store the
    ''' closed or locked flag through _Entry.Update, and the list cell is changed only when the
    ''' update succeeds, so the grid mirrors the stored state without a reload. AT and MSG open
    ''' dialogs for the current entry. Every code, known or not, ends in LockEntry.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                ' This needs a current row in dgvList.
                If _Entry.Update(2, 1) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsClosed").Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsClosed").Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsLocked").Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsLocked").Value = False
            Case "AT"
                sptList.SelectedTabIndex = 1
                Dim aAT As New JS_frmFileEmbedList
                aAT.MenuID = MenuID : aAT.MenuAllow = MenuAllow
                aAT.EntryID = lblMRowID.Text
                aAT.EntryName = txtDocumentID.Text
                aAT.ShowDialog(Me)
            Case "MSG"
                sptList.SelectedTabIndex = 1
                Dim aMSG As New UT_frmMessage
                aMSG.MenuID = MenuID : aMSG.MenuAllow = MenuAllow
                aMSG.MenuName = Me.Text
                aMSG.EntryID = lblMRowID.Text : aMSG.DocID = txtDocumentID.Text : aMSG.Subject = txtMemoVN.Text
                aMSG.ShowDialog(Me)
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' When _Trans.iAppS is above 0, the approval log dialog receives the entry keys, the current
    ''' level and the BaseAmtAftVAT total, and nudiApp takes back whatever iAppStatus the dialog
    ''' leaves. Otherwise the level is written directly, and nudiApp changes only if _Entry.Update
    ''' succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim e As New AP_frmApprovedLog
            With e
                .TransID = TransID : .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text : .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value : .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            e.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Status and MenuAllow are copied into _Entry before EntryLoad, so CanDel and CanEdit reflect
    ''' the current mode and rights. The stored iStatus and iApp are written back into the bound
    ''' controls.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status : .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
        ' A receipt whose invoice has been received, or that is locked, cannot be changed any more.
        If chkIsHadVP.Checked OrElse chkIsLocked.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub

#End Region

#Region "dgvList"

    ''' <summary>
    ''' The dialog's filter is passed as the second WHERE and the grid's current filter as the
    ''' first. Nothing is searched unless the user presses OK.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim aAdv As New JS_frmAdvFind
        With aAdv
            .SearchID = MenuID
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        aAdv.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right-click on a data cell in ObjectID or InvObjectID does anything. It opens the
    ''' object menu at the mouse position with that row's MRowID and object code, and both dates set
    ''' to the current document date. Header cells (index -1) and other buttons are ignored.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing OrElse (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) = False _
        OrElse e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim aColumn As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case aColumn
            Case "ObjectID", "InvObjectID"
                Dim aFR As New JS_MenuRun
                With aFR
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)("MRowID").ToString()
                    .EntryID = dgvList.Item(aColumn, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value : .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                    .ModuleID = "DM"
                    .MenuID = "OBJ"
                End With
                MenuAll.JS_MenuFR(aFR)
        End Select
    End Sub

    ''' <summary>
    ''' Clearing lblMRowID first raises lblMRowID_TextChanged for an empty key. The branch filter
    ''' session is saved under RowID with CodeID "%"; if Save12 fails, the method stops and the old
    ''' list stays. Otherwise the find procedure's result replaces _dt.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim aSS As New JS_Session
        With aSS
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        Dim arrParam() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim arrValue() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dt = JS_fReturnDataTable("PI_spPurchasingItem_Find", arrParam, arrValue, True)
        ' The bindings from Bind stay on bds, so swapping its DataSource refreshes every bound
        ' control without rebinding.
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' Loads the lines of one entry into _dtD. It then reads the entry's current stamp into
    ''' lblStampID, which BefSave compares on an edit, and applies the cell locks. Every caller here
    ''' passes lblMRowID.Text, so the lines and the stamp refer to the same entry.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("PI_spPurchasingItemDetail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, TransID}, True)
        dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
        LockCell()
    End Sub

    ''' <summary>
    ''' Any single row with iLock of 2 or more turns off delete for the whole entry.
    ''' </summary>
    Private Sub LockCell()
        For i As Integer = 0 To dgvDetail.RowCount - 1
            LockCell(i)
        Next
    End Sub

    ''' <summary>
    ''' Item, color and size stay editable, following the row's own read-only state, only when iLock
    ''' is 0 and no IRSMRowID is linked. For example, a row with iLock 1 gets these three cells
    ''' locked but keeps delete enabled, while iLock 2 also tags the row "Locked".
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            ' Lines taken from an order or a goods receipt keep the item that was ordered/received.
            If .Item("iLock", _Row).Value = 0 AndAlso lblIRSMRowID.Text.Equals("") Then
                .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("ItemID", _Row).ReadOnly = True
                .Item("ColorID", _Row).ReadOnly = True
                .Item("ItemSize", _Row).ReadOnly = True
                If .Item("iLock", _Row).Value >= 2 Then .Rows(_Row).Tag = "Locked" : JS_ActionBar1.DelEnable = False
            End If
            ' Factor is read-only when the item has a fixed factor or IsSameUM is true for that
            ' row.
            .Item("Factor", _Row).ReadOnly = If(CBool(.Item("IsFixedFactor", _Row).Value) OrElse IsSameUM(_Row), True, False)
        End With
    End Sub

#End Region

#Region "Action bar"

    ''' <summary>
    ''' The detail tab is opened first, while Status is still 1 or 0. A blank row is added, and
    ''' JS_fViewIndex finds its position in the possibly sorted view. The action bar goes to status
    ''' 2 before the new MRowID is assigned.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        sptList.SelectedTabIndex = 1
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblPOID.Text = "" : lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today
        cldDebtDate.Value = Today
        cldInvDate.Value = Today
        cldDevSIDate.Value = Today
        nudInvValue.Value = 0
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        ' The approval level starts at 1 when the transaction needs approval and at 2 when it does
        ' not, 2 being the level the AP action sets.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsNoneVAT.Checked = False
        chkIsImport.Checked = False
        cmbProfileID.SelectedIndex = -1
        ' A profile is preselected only when exactly one exists.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        _Entry.iStatus = 0
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Copy opens the detail tab before checking row count. Outside add or edit, that tab change
    ''' loads the current entry's lines into _dtD. Every column of the current row is cloned,
    ''' DocumentID included.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                sptList.SelectedTabIndex = 1
                If _dt.Rows.Count <= 0 Then Exit Sub
                Dim aCopy As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    aCopy(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(aCopy)
                bds.Position = Libs.JS_fViewIndex(bds, aCopy)
                JS_ActionBar1.Status = 2
                ' Unlike Add, DevSIDate is not reset here.
                cldDocumentDate.Value = Today
                cldDebtDate.Value = Today
                cldInvDate.Value = Today
                nudInvValue.Value = 0
                nudiStatus.Value = 0
                nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
                chkIsHadVP.Checked = False
                chkIsLocked.Checked = False
                txtDocumentID.Focus()
                lblMRowID.Text = JS_NewID()
                lblPOID.Text = "" : lblIRSMRowID.Text = ""
                ' _dtD is not reloaded before this call, so it still holds the copied entry's
                ' lines when handed to JS_sDataCopy with the RowID column.
                JS_sDataCopy(_dtD, "RowID")
            Case "GJ"
                Print("GJ")
        End Select
    End Sub

    ''' <summary>
    ''' Permissions are recomputed just before deleting. A true result from AP_fLockDebt
    ''' additionally disables delete.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        ' A receipt already settled against its debt cannot be deleted.
        If Func.AP_fLockDebt(lblMRowID.Text) Then JS_ActionBar1.DelEnable = False
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number is captured first because a successful Del moves bds, and txtDocumentID then
        ' shows another row.
        Dim str As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", str, 0D)
            LockEdit()
        End If
    End Sub

    Private Function Del() As Boolean
        Dim Success As Boolean = False
        Dim I As Integer
        Dim SQLParams(0) As SqlClient.SqlParameter
        SQLParams(0) = New SqlClient.SqlParameter("@MRowID", lblMRowID.Text)
        I = bds.Position
        If JS_fExecuteNonQuery("PI_spPurchasingItem_Del", SQLParams, True) = True Then
            Success = True
            bds.RemoveAt(I)
            _dt.AcceptChanges()
            If I = bds.Count Then
                bds.Position = I - 1
            ElseIf I > 0 Then
                bds.Position = I
            End If
        End If
        Return Success
    End Function

    ''' <summary>
    ''' Edit switches to the detail tab, refreshes permissions, and stops if editing is not allowed.
    ''' LoadDetail re-reads the stamp that BefSave compares. The approval level is kept when the
    ''' transaction uses approval and is set to 2 otherwise.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)
        ' When AP_DateLocked.Check returns True, the date stays enabled and gets focus. Otherwise
        ' the date is disabled and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Exit Sub
        End If
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' A plain Or, not OrElse, runs every JS_fErrorPro call, so all seven controls are flagged
        ' at once instead of only the first one that fails.
        If JS_fErrorPro(nudOrglRate, Status, "") Or JS_fErrorPro(cmbOrglID, Status, "") Or _
        JS_fErrorPro(txtMemoVN, Status, "") Or JS_fErrorPro(cmbVenObjectID, Status, "") Or _
        JS_fErrorPro(cmbInvObjectID, Status, "") Or JS_fErrorPro(cmbProfileID, Status, "") Or _
        JS_fErrorPro(cmbBranchID, Status, "") Then
            sptCommon.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            sptCommon.SelectedTabIndex = 0
            Return False
        End If
        If Not ControlRequire() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The header checks run first. AcceptChanges then marks all detail rows unchanged. At least
    ''' one line is required, and the line, store and due checks follow in order. When editing
    ''' (Status 3), the stamp read now must equal the one read in LoadDetail; any difference means
    ''' the stored entry changed after loading, and the save is refused.
    ''' </summary>
    Private Function BefSave() As Boolean
        _IsCalculating = False
        If Not BefDetail() Then Return False
        _dtD.AcceptChanges()
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        If Not RequiredCell() Then Return False
        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID") Then Return False
        If Not IsOverDue() Then Return False
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." _
                            + ControlChars.CrLf + "Để bảo toàn dữ liệu, hệ thống không thể lưu được." _
                            + ControlChars.CrLf + "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Every row is checked and each missing cell gets an error text, instead of stopping at the
    ''' first. The result is False if any cell failed. StoreID and VATID are always required, Factor
    ''' must be above 0, ColorID is required when IsColor is 1, and ItemSize must be non-zero when
    ''' IsSize is 1.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim Success As Boolean = True
        With dgvDetail
            .ErrorClear()
            For iRow As Integer = 0 To .RowCount - 1
                ' Only the last row may have an empty item, and that row is skipped entirely. For
                ' example, with three rows, an empty ItemID in row 2 is ignored, while an empty
                ' one in row 0 is flagged.
                If JS_fIsNull(.Item("ItemID", iRow).Value, "").Equals("") AndAlso iRow = .RowCount - 1 Then Continue For
                If JS_fIsNull(.Item("ItemID", iRow).Value, "").Equals("") Then .Item("ItemID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fIsNull(.Item("StoreID", iRow).Value, "").Equals("") Then .Item("StoreID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If .Item("Factor", iRow).Value <= 0 Then .Item("Factor", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fC01(.Item("IsColor", iRow).Value) = 1 AndAlso JS_fIsNull(.Item("ColorID", iRow).Value, "").Equals("") Then .Item("ColorID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fC01(.Item("IsSize", iRow).Value) = 1 AndAlso .Item("ItemSize", iRow).Value = 0 Then .Item("ItemSize", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fIsNull(.Item("VATID", iRow).Value, "").Equals("") Then .Item("VATID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            Next
        End With
        Return Success
    End Function

#End Region

End Class
