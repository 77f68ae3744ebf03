Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.Libs
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

Partial Public Class CB_frmPaymentVoucher
    Inherits JS_Form

    Private Sub Grid()
        Dim grd As JS_GridCol = New JS_GridCol("PV", dgvList)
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
            ' Picks the list's SQLNoRow condition from the setup's OpenListID: "01" matches
            ' vouchers dated today, "02" matches the setup's PeriodID, and any other value matches
            ' only rows whose DocumentID is empty.
            Select Case _apSetup.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")" 'ngay
                ' Single quotes in the period value are doubled, so the value cannot end the SQL
                ' string literal early.
                Case "02" : .SQLNoRow = "(G.PeriodID='" & CStr(_apSetup.PeriodID).Replace("'", "''") & "')" 'ky
                Case Else : .SQLNoRow = "(G.DocumentID='')" ' Khong dong nao
            End Select
            ' SQLException always limits rows to TransID equal to MenuID. When iPri is above 1, a
            ' CreatorID condition is added, so those users see only vouchers they created.
            ' OpenMRowID builds its drill-down WHERE clause on top of this string.
            .SQLException = "(G.TransID='" & CStr(MenuID).Replace("'", "''") & "')"
            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & CStr(JS_UserID).Replace("'", "''") & "')"
            ' PV vouchers hide the BankVoucher column; any other TransID, such as BP, keeps it
            ' visible.
            If TransID = "PV" Then .Columns("BankVoucher").Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Sets up the editable detail grid, where Enter moves to the next cell. Its summary bar
    ''' supplies the totals that BefSave compares with the header and the BaseAmtAftVAT amount that
    ''' MultiApproval passes on. Each lookup column below gets its own list, most of them filtered.
    ''' </summary>
    Private Sub GridDetail()
        Dim Col As New JS_GridCol("PVD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' OffAcctID1 offers every account with IsInv=0. OffAcctID2 is narrower and also excludes
        ' cash and debt accounts.
        Dim oColOffAcctID1 As JS_GridColComboEx = dgvDetail.Columns("OffAcctID1")
        JS_sCFAccountList(oColOffAcctID1, "(IsInv=0)", True)

        Dim oColOffAcctID2 As JS_GridColComboEx = dgvDetail.Columns("OffAcctID2")
        JS_sCFAccountList(oColOffAcctID2, "(IsCash=0) AND (IsDebt=0) AND (IsInv=0)", True)

        Dim oColObjectID As JS_GridColComboEx = dgvDetail.Columns("ObjectID")
        ' Uses the same JS_sObjectList arguments (2, 0) as the header object combo in Me_Load, so
        ' rows and header choose from the same objects.
        JS_sObjectList(oColObjectID, 2, 0)

        Dim oColVATID As JS_GridColComboEx = dgvDetail.Columns("VATID")
        ' Only VAT codes with both IsAftVAT=0 and IsOutput=0 are offered.
        JS_sCFVATList(oColVATID, "(IsAftVAT=0) AND (IsOutput=0)", True)

        Dim oColJobID As JS_GridColComboEx = dgvDetail.Columns("JobID")
        JS_sCFJobList(oColJobID, "", True)

        Dim oColCostID As JS_GridColComboEx = dgvDetail.Columns("CostID")
        JS_sCFCostList(oColCostID, "", True)

        ' ACode1ID to ACode5ID are filled without a filter. RequiredSub decides later which of
        ' them a row must carry.
        Dim oColACode1ID As JS_GridColComboEx = dgvDetail.Columns("ACode1ID")
        JS_sCFACode1List(oColACode1ID)

        Dim oColACode2ID As JS_GridColComboEx = dgvDetail.Columns("ACode2ID")
        JS_sCFACode2List(oColACode2ID)

        Dim oColACode3ID As JS_GridColComboEx = dgvDetail.Columns("ACode3ID")
        JS_sCFACode3List(oColACode3ID)

        Dim oColACode4ID As JS_GridColComboEx = dgvDetail.Columns("ACode4ID")
        JS_sCFACode4List(oColACode4ID)

        Dim oColACode5ID As JS_GridColComboEx = dgvDetail.Columns("ACode5ID")
        JS_sCFACode5List(oColACode5ID)

    End Sub

    ''' <summary>
    ''' VatGrid is bound to the same _detailTable as dgvDetail in LoadDetail, so its invoice cells
    ''' edit the same rows. RequiredInv relies on this when it uses one row index for both grids.
    ''' </summary>
    Private Sub GridVAT()
        Dim Col As New JS_GridCol("PVV", VatGrid)
        With VatGrid
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of Bindings. Find points Bindings at the list
    ''' table, so moving through the list refreshes every control here. The lblMRowID binding drives
    ''' lblMRowID_TextChanged, which reloads permissions and detail.
    ''' </summary>
    Private Sub Bind()
        ' LoadDetail overwrites this bound text with a freshly read stamp. BefSave compares that
        ' value with a new read before saving an edit.
        lblStampID.DataBindings.Add(New Binding("Text", Bindings, "StampID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", Bindings, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", Bindings, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", Bindings, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", Bindings, "MemoEG", True))
        txtPayer.DataBindings.Add(New Binding("Text", Bindings, "Payer", True))

        cmbProfileID.DataBindings.Add(New Binding("Text", Bindings, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", Bindings, "BranchID", True))

        cmbObjectID.DataBindings.Add(New Binding("Text", Bindings, "ObjectID", True))

        cmbPRTypeID.DataBindings.Add(New Binding("Text", Bindings, "PRTypeID", True))
        cmbCashAcctID.DataBindings.Add(New Binding("Text", Bindings, "CashAcctID", True))

        ' The three numeric state fields are bound through Text rather than Value. LockEntry and
        ' MultiApproval write into nudiStatus and nudiApp directly, and the binding carries those
        ' writes to the row.
        nudiData.DataBindings.Add(New Binding("Text", Bindings, "iData", True))
        nudiApp.DataBindings.Add(New Binding("Text", Bindings, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Text", Bindings, "iStatus", True))

        cmbOrglID.DataBindings.Add(New Binding("Text", Bindings, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", Bindings, "OrglRate", True))
        nudOrglAmt.DataBindings.Add(New Binding("Value", Bindings, "OrglAmt", True))

        nudBaseAmt.DataBindings.Add(New Binding("Value", Bindings, "BaseAmt", True))
        txtVoucherCount.DataBindings.Add(New Binding("Text", Bindings, "VoucherCount", True))
        txtVoucherNumber.DataBindings.Add(New Binding("Text", Bindings, "VoucherNumber", True))
        txtBankVoucher.DataBindings.Add(New Binding("Text", Bindings, "BankVoucher", True))

        chkIsLocked.DataBindings.Add(New Binding("Checked", Bindings, "IsLocked", True))

        lblMRowID.DataBindings.Add(New Binding("Text", Bindings, "MRowID", True))
    End Sub

    ''' <summary>
    ''' Puts the action bar in state 1 when the list holds at least one voucher and in state 0 when
    ''' it is empty. It runs after every reload or change of the list: Find, Del, Undo and Save.
    ''' </summary>
    Private Sub LockEdit()
        If Bindings.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If

    End Sub

    ''' <summary>
    ''' On the first activation only, guarded by _ControlCreated, each tab control is stepped
    ''' through its pages and left on page 0, with the list tab showing. OpenMRowID then runs on
    ''' every activation, so a pending drill-down request is handled whenever the form comes to the
    ''' front.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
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

    ''' <summary>
    ''' Handles a drill-down request. When MenuRun has IsThrilldown set, the list is reloaded for
    ''' that single MRowID and the detail tab opens. The flag is cleared before Find, so later
    ''' activations do not repeat the query. Nothing happens in entry mode (Status above 1), so
    ''' unsaved input is not replaced.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim s As String = dgvList.SQLException
        Dim sRowID As String = CStr(MenuRun.RowID).Replace("'", "''")
        ' Example: with SQLException "(G.TransID='PV')" and RowID R1, the filter becomes " WHERE
        ' (G.TransID='PV') AND (G.MRowID='R1')". With an empty SQLException, only the MRowID
        ' condition remains.
        If s.Equals("") Then s = " WHERE (G.MRowID='" & sRowID & "')" Else s = " WHERE " & s & " AND (G.MRowID='" & sRowID & "')"
        Find(s, "")
        SuperTabControl1.SelectedTabIndex = 1

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' BP pays from bank accounts (112...), PV from cash (111...).
        If TransID.Equals("BP") Then _CashID = "112%"

        ' These three helpers are all keyed by TransID. LockEntry and ButtonStatus use _Entry,
        ' LoadDetail and BefSave use _Stamp, and AutoID, MultiApproval and the add and edit
        ' defaults read _Trans.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sCFForgList(cmbOrglID, "")
        JS_sObjectList(cmbObjectID, 2, 0)
        ' The cash account combo lists only accounts with IsCash=1 whose AccountID matches the
        ' _CashID LIKE pattern. For BP that pattern is "112%", set above; for other transactions
        ' it is whatever _CashID already holds.
        JS_sCFCashAcctList(cmbCashAcctID, "((IsCash=1) AND (AccountID LIKE '" & _CashID & "'))", True, True, True, True)
        ' Only payment or receipt types with iPRType 2 or 3 are offered.
        JS_sCFPRTypeList(cmbPRTypeID, "(iPRType IN (2,3))", True)

        JS_sHCShiftList(cmbShiftID, "", True)

        ' The grids must be configured before dgvList.Find loads data into them, because Grid sets
        ' the SQLNoRow and SQLException filters that the list search uses.
        Grid()
        GridDetail()
        GridVAT()

        dgvList.Find()
        ' The status button first: binding the list's current row sets lblMRowID, whose LockEntry sets its items.
        ButtonStatus()
        Bind()

        ' Registers the Copy sub-item (Ctrl+S) under Add and the GJ sub-item (Ctrl+G) under Print.
        ' JS_ActionBar1_SubItemClick dispatches on these tags.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", Keys.Control Or Keys.S)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", Keys.Control Or Keys.G)

        nudiData.Minimum = 0
        ' Amount and rate boxes cannot go below zero, and each takes its number of decimal places
        ' from the setup.
        nudOrglRate.Minimum = 0 : nudOrglRate.DecimalPlaces = _apSetup.DecRate
        nudOrglAmt.Minimum = 0 : nudOrglAmt.DecimalPlaces = _apSetup.DecOrgl
        nudBaseAmt.Minimum = 0 : nudBaseAmt.DecimalPlaces = _apSetup.DecBase

        If Not _apSetup.IsDualBook Then nudiData.LockedEdit = False

        ' btnBC and btnDPR are shown only when the config reports "DP" as visible. Me_KeyDown
        ' checks Visible as well as Enabled before it calls their handlers.
        Dim o As New AP_clsConfig
        btnBC.Visible = o.IsVisible("DP")
        btnDPR.Visible = o.IsVisible("DP")
    End Sub

    ''' <summary>
    ''' Handles Ctrl shortcuts. Ctrl+1 opens the list, but not in entry mode. Ctrl+2 opens detail,
    ''' Ctrl+3 and Ctrl+4 pick the pages of SuperTabControl2, and Ctrl+5 and Ctrl+6 pick the pages
    ''' of SuperTabControl3. Ctrl+7, Ctrl+8 and Ctrl+B call the debt, DPR and BC button handlers
    ''' only when the button can be used. Keys pressed without Ctrl are ignored.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
                SuperTabControl3.SelectedTabIndex = 0
            Case Keys.D6, Keys.NumPad6
                SuperTabControl3.SelectedTabIndex = 1
            Case Keys.D7, Keys.NumPad7
                If Not btnDebt.Enabled Then Exit Sub
                btnDebt_Click(btnDebt, New System.EventArgs)
            Case Keys.D8, Keys.NumPad8
                If Not btnDPR.Enabled OrElse Not btnDPR.Visible Then Exit Sub
                btnDPR_Click(btnDPR, New System.EventArgs)

            Case Keys.B 'ctrl + b
                If Not btnBC.Enabled OrElse Not btnBC.Visible Then Exit Sub
                btnBC_Click(btnBC, New System.EventArgs)
        End Select
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' In entry mode the list tab cannot stay selected: choosing it switches back to the detail
        ' tab. Detail is reloaded only in view mode with tab 1 showing, so rows being entered are
        ' not replaced.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex <> 1 Then Exit Sub
        If Status > 1 Then Exit Sub

        LoadDetail(lblMRowID.Text)

    End Sub

    ''' <summary>
    ''' Runs whenever the bound MRowID changes, for example when the list's current row moves. It
    ''' refreshes permissions through LockEntry and reloads detail only while the detail tab is
    ''' open, so scrolling the list on tab 0 does not query the detail of every row. Entry mode is
    ''' skipped because Add and Copy set new IDs themselves and load their own detail.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub

        LockEntry()

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub

        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Creates the status button, gives it _Entry, builds its sub-items and adds it as a tab on
    ''' SuperTabControl1. ItemClick and ExpandChange both go to ButtonStatus_Click, which chooses
    ''' the action from the sender's Tag.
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
    ''' Chooses the action by sender.Tag. "AP" and "RL" call MultiApproval with 2 and 1. "CL"/"OP"
    ''' and "LK"/"UL" call _Entry.Update with first argument 2 or 3 and copy the new value into the
    ''' list's IsClosed or IsLocked cell, but only when Update returns True. "AT" and "MSG" open the
    ''' attachment or message dialog for the current voucher. Every path ends in LockEntry, so the
    ''' menu reflects the new state.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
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
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New JS_frmFileEmbedList
                With f
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New UT_frmMessage
                With f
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
    ''' When _Trans.iAppS is above 0, approval goes through the AP_frmApprovedLog dialog. It
    ''' receives the current iApp and the detail total of BaseAmtAftVAT, and its resulting
    ''' iAppStatus is written back to nudiApp. Otherwise _iApp is stored in one step, and nudiApp
    ''' changes only if _Entry.Update succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim f As New AP_frmApprovedLog
            With f
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = CType(nudiApp.Value, Byte)
                .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            f.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Loads the state of the current voucher into _Entry, using the current Status and MenuAllow.
    ''' It copies iStatus and iApp into the bound boxes and enables Delete and Edit from CanDel and
    ''' CanEdit. When the status button has no sub-items it stops there; otherwise it enables each
    ''' of the six state menu items from the matching Can flag.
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

            With btnStatus
                If .SubItems.Count = 0 Then Exit Sub
                .SubItems("mnuAP").Enabled = _Entry.CanAP
                .SubItems("mnuRL").Enabled = _Entry.CanRL
                .SubItems("mnuCL").Enabled = _Entry.CanCL
                .SubItems("mnuOP").Enabled = _Entry.CanOP
                .SubItems("mnuLK").Enabled = _Entry.CanLK
                .SubItems("mnuUL").Enabled = _Entry.CanUL
            End With
        End With
    End Sub

    Private Sub dgvList_AdvMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim f As New JS_frmAdvFind
        With f
            .SearchID = MenuID
            ' The dialog's SQLWhere is passed as the second filter, next to the list grid's own,
            ' so both apply.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        f.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    ''' <summary>
    ''' Opening tab 1 raises SelectedTabChanged, and that handler loads the detail of the current
    ''' row.
    ''' </summary>
    Private Sub dgvList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' A right-click on a DocumentID or ObjectID cell opens a run menu through MenuAll.JS_MenuFR.
    ''' DocumentID opens module CB with this form's MenuID, and ObjectID opens module DM with menu
    ''' "OBJ". Both pass the clicked cell's value as EntryID and the document date as both date
    ''' bounds. Right-clicks on other columns, on headers or on the left and right mouse paths other
    ''' than Right do nothing.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim s As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case s
            Case "DocumentID", "ObjectID"
                Dim f As New JS_MenuRun
                With f
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList.Item(s, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case s
                    Case "DocumentID"
                        With f
                            .ModuleID = "CB"
                            .MenuID = MenuID
                        End With
                    Case "ObjectID"
                        With f
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                MenuAll.JS_MenuFR(f)
        End Select
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim s As New JS_Session
        With s
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        Dim arrParameter() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim arrObject() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dataTable = JS_fReturnDataTable("CB_spPRVoucher_Find", arrParameter, arrObject, True)

        Bindings.DataSource = _dataTable
        JS_ActionBar1.BindingBar = Bindings
        dgvList.DataSource = Bindings

        LockEdit()

        ' Detail is reloaded only when the detail tab is open. On the list tab it is deferred
        ' until the tab is opened.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)

    End Sub

    ''' <summary>
    ''' Loads the detail rows of one voucher into _detailTable and binds both dgvDetail and VatGrid
    ''' to that one table, so edits in either grid change the same rows. It then re-applies cell
    ''' locks and reads the voucher's current stamp. BefSave compares this stamp before saving an
    ''' edit, so loading detail also resets that check. Every caller passes lblMRowID.Text, which is
    ''' also the MRowID used for the stamp.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim arrParameter() As String = {"@MRowID"}
        Dim arrObject() As Object = {_MRowID}
        _detailTable = JS_fReturnDataTable("CB_spPRVoucherDetail_Load", arrParameter, arrObject, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _detailTable

        VatGrid.DataSource = Nothing
        VatGrid.DataSource = _detailTable
        LockCell()

        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
    End Sub

    ''' <summary>
    ''' Applies the per-row lock rules to every detail row. Run after each load, because the grids
    ''' are rebound and the cell ReadOnly flags start over.
    ''' </summary>
    Private Sub LockCell()
        Dim i As Integer = 0
        With dgvDetail
            For i = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' A row whose DPRDRowID is empty or null has OffAcctID1, ObjectID, DebtID and VATID editable
    ''' and a RefID Tag of "". A row carrying a DPRDRowID has those four cells read-only and RefID
    ''' tagged "T". Copy empties DPRDRowID, and DataAddRow creates rows with it empty.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)

        With dgvDetail
            If JS_fIsNull(.Item("DPRDRowID", _Row).Value, "").Equals("") Then
                .Item("OffAcctID1", _Row).ReadOnly = False
                .Item("ObjectID", _Row).ReadOnly = False
                .Item("DebtID", _Row).ReadOnly = False
                .Item("VATID", _Row).ReadOnly = False

                .Item("RefID", _Row).Tag = ""
            Else
                .Item("OffAcctID1", _Row).ReadOnly = True
                .Item("ObjectID", _Row).ReadOnly = True
                .Item("DebtID", _Row).ReadOnly = True
                .Item("VATID", _Row).ReadOnly = True

                .Item("RefID", _Row).Tag = "T"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Starts a new voucher. A blank row is appended to _dataTable and made current, the bar goes
    ''' to state 2, and the row gets a new MRowID and defaults. The profile is chosen automatically
    ''' only when exactly one exists; the cash account falls back to the first item when any exist.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick

        SuperTabControl1.SelectedTabIndex = 1
        _dataTable.Rows.Add()
        ' JS_fViewIndex maps the new data row to its position in the binding view, because the
        ' view's order can differ from the table's row order.
        Bindings.Position = Libs.JS_fViewIndex(Bindings, _dataTable.Rows(_dataTable.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        ' Status is already 2 here, so lblMRowID_TextChanged returns at once and does not run
        ' LockEntry or load detail for this unsaved ID.
        lblMRowID.Text = JS_NewID()

        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID

        nudiStatus.Value = 0
        ' New vouchers start with iApp 1 when the transaction uses approval (_Trans.IsApp) and 2
        ' otherwise. EditClick applies the same rule.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        nudiData.Value = 1
        nudOrglAmt.Value = 0
        nudBaseAmt.Value = 0
        chkIsLocked.Checked = False

        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If cmbCashAcctID.ItemCount > 0 Then cmbCashAcctID.SelectedIndex = 0

        ' Focus goes to the document number when it is editable. StatusChanged disables it under
        ' automatic numbering, and then the date gets focus instead.
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' "Copy" duplicates the current header row into a new table row, makes that row current,
    ''' enters add mode and gives it a new MRowID with iData 1. The detail rows already loaded stay
    ''' in the grids as the copy's detail. "GJ" prints the general-journal report for the selection.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                ' The tab switch happens before the checks, so a copy that stops on an empty list
                ' or a deleted row still leaves the detail tab open.
                If _dataTable.Rows.Count <= 0 Then Exit Sub
                If CType(Bindings.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                Dim drOld As DataRow = _dataTable.NewRow()
                For i As Integer = 0 To _dataTable.Columns.Count - 1
                    drOld(i) = CType(Bindings.Current, DataRowView).Row(i)
                Next
                _dataTable.Rows.Add(drOld)

                Bindings.Position = Libs.JS_fViewIndex(Bindings, drOld)

                JS_ActionBar1.Status = 2
                txtDocumentID.Focus()

                lblMRowID.Text = JS_NewID()
                nudiData.Value = 1

                ' Emptying DPRMRowID and DPRDRowID in every copied detail row drops the copy's
                ' links. SaveDetail then marks unchanged rows as Added, so all copied lines are
                ' sent under the new MRowID.
                JS_sDataCopy(_detailTable, "RowID") 'Clear _detailTable.RowID

                For i As Integer = 0 To _detailTable.Rows.Count - 1
                    _detailTable.Rows(i)("DPRMRowID") = ""
                    _detailTable.Rows(i)("DPRDRowID") = ""
                Next i

            Case "GJ"
                Print("GJ")

        End Select
    End Sub

    ''' <summary>
    ''' Collects voucher IDs under a fresh session ID, saves that list, prints it through
    ''' MenuCZ.JS_PrintCZ using _PrintID as the menu ID, then deletes the list. On the detail tab
    ''' only the open voucher is added. On the list tab, each selected cell in the DocumentID column
    ''' adds its row's MRowID. Example: selecting the DocumentID cells of rows 2 and 5 plus an
    ''' ObjectID cell prints two vouchers.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim SessionID As String = JS_NewID()
        Dim _AP_DocumentList As New AP_DocumentList
        _AP_DocumentList.SessionID = SessionID

        If SuperTabControl1.SelectedTabIndex = 1 Then
            _AP_DocumentList.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1

                    If .Columns(.SelectedCells.Item(i).ColumnIndex).Name.Equals("DocumentID") Then
                        _AP_DocumentList.RowAdd(.Item("MRowID", .SelectedCells.Item(i).RowIndex).Value)
                    End If

                Next i
            End With
        End If
        _AP_DocumentList.Save()

        Dim _JS_MenuRun As New JS_MenuRun
        _JS_MenuRun.MenuID = _PrintID
        _JS_MenuRun.SessionID = SessionID
        _JS_MenuRun.CanPrt = CanPrt
        MenuCZ.JS_PrintCZ(_JS_MenuRun)

        _AP_DocumentList.Del()
    End Sub

    ''' <summary>
    ''' Refreshes _Entry before a delete, so DelEnable reflects the voucher's current state rather
    ''' than the state when it was last loaded.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        If JS_ActionBar1.DelEnable = False Then Exit Sub
    End Sub

    ''' <summary>
    ''' The document number and amount are read before Del runs, because removing the row moves the
    ''' binding and these controls then show another voucher. The audit entry is written only when
    ''' the delete succeeded.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim OldData As Object = txtDocumentID.Text
        Dim OldAmt As Object = nudBaseAmt.Value
        If Del() Then
            JS_sAuditLog(Me.MenuID, "Delete", OldData, OldAmt)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current voucher through CB_spPRVoucher_Del. Only on success is the row removed
    ''' from Bindings and the removal accepted, so a later Undo (RejectChanges) cannot bring it
    ''' back. The position is then fixed up. Example: with 5 rows, deleting position 4 leaves 4
    ''' rows, so _Position equals Count and the position moves to 3; deleting position 2 keeps
    ''' position 2, which now holds the next voucher. On failure it returns False and leaves the
    ''' list unchanged.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim _SQL As String = "CB_spPRVoucher_Del"
        Dim _Parameters(0) As SqlClient.SqlParameter
        _Parameters(0) = New SqlClient.SqlParameter
        _Parameters(0).ParameterName = "@MRowID"
        _Parameters(0).Value = lblMRowID.Text

        Dim _Position As Integer = Bindings.Position
        If JS_fExecuteNonQuery(_SQL, _Parameters, True) Then
            Del = True
            Bindings.RemoveAt(_Position)
            _dataTable.AcceptChanges()
            LockEdit()
            If _Position = Bindings.Count Then
                Bindings.Position = _Position - 1
            ElseIf _Position > 0 Then
                Bindings.Position = _Position
            End If
        End If

    End Function

    ''' <summary>
    ''' Enters edit mode only if a fresh LockEntry still allows editing. Reloading detail here also
    ''' takes the stamp that BefSave compares later. iApp is reset by the same rule as a new
    ''' voucher.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub

        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)

        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

        ' If AP_DateLocked.Check reports the current date, focus stays on the date box and it
        ' stays enabled. Otherwise the date is disabled for the rest of the edit and focus moves
        ' to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Exit Sub
        End If

        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()

    End Sub

    ''' <summary>
    ''' Validates the header: the required controls through JS_fErrorPro, the document date for this
    ''' TransID, then ControlRequire. Header failures open page 0 of SuperTabControl2 so the marked
    ''' controls are visible.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()

        ' Or, unlike OrElse, evaluates every JS_fErrorPro call, so each invalid control is marked
        ' in one pass instead of stopping at the first.
        If JS_fErrorPro(nudOrglRate, Status, "") _
        Or JS_fErrorPro(cmbOrglID, Status, "") _
        Or JS_fErrorPro(txtMemoVN, Status, "") _
        Or JS_fErrorPro(cmbCashAcctID, Status, "") _
        Or JS_fErrorPro(cmbProfileID, Status, "") _
        Or JS_fErrorPro(cmbBranchID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If Not ControlRequire() Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs the save checks in order and returns False at the first group that fails: header, then
    ''' shift (only when _cbSetup.IsShift), then at least one detail row, row rules, invoice rules,
    ''' the two total checks, and for edits the stamp check. List edits are committed first so
    ''' pending cell edits reach the data.
    ''' </summary>
    Private Function BefSave() As Boolean
        dgvDetail.GridBottom.ErrorClear()
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        If Not BefDetail() Then Return False

        If _cbSetup.IsShift AndAlso JS_fErrorPro(cmbShiftID, 2, "") Then
            SuperTabControl2.SelectedTabIndex = 1
            Return False
        End If

        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết chứng từ.", "Thông báo lỗi ...")
            Return False
        End If

        If Not RequiredCell() Then Return False
        If Not RequiredInv() Then Return False

        dgvDetail.GridBottom.ErrorClear()
        dgvDetail.Summary()
        ' The detail BaseAmt summary, taken with "OffAcctID1" as the second argument, must equal
        ' the header BaseAmt. The error text is also copied onto the grid's bottom summary cell.
        ' Example: a header of 1,000,000 with rows of 600,000 and 300,000 totals 900,000 and
        ' fails.
        If dgvDetail.SummaryGet("BaseAmt", "OffAcctID1") <> nudBaseAmt.Value Then
            AP_Err.SetError(nudBaseAmt, "Tổng số tiền chi tiết hạch toán phải bằng số tiền phiếu chi")
            dgvDetail.GridBottom.Item("BaseAmt", 0).ErrorText = AP_Err.GetError(nudBaseAmt)
            Return False
        End If

        If dgvDetail.SummaryGet("OrglAmt", "OffAcctID1") <> nudOrglAmt.Value Then
            AP_Err.SetError(nudOrglAmt, "Tổng số tiền chi tiết Nguyên tệ phải bằng số tiền phiếu chi")
            dgvDetail.GridBottom.Item("OrglAmt", 0).ErrorText = AP_Err.GetError(nudOrglAmt)
            Return False
        End If

        ' For an edit, the stamp is read again and compared with the one LoadDetail stored when
        ' editing began. A difference means the voucher was saved elsewhere in the meantime, so
        ' this save is refused and the user is told to restore and redo the change.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim RetStamp As String = _Stamp.StampGet
            If RetStamp <> lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." + vbCrLf + _
                                        "Để bảo toàn dữ liệu, hệ thống không thể lưu được." + vbCrLf + _
                                        "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks every detail row and keeps going after a failure, so all bad cells get error text in
    ''' one pass. It returns False if any row fails and then opens page 0 of SuperTabControl3. Only
    ''' the last row is excused when both its OffAcctID1 and its BaseAmt are empty; a blank row in
    ''' the middle is marked like any other.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True

        With dgvDetail
            .ErrorClear()

            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("OffAcctID1", i).Value, "").Equals("") AndAlso .Item("BaseAmt", i).Value = 0 AndAlso i = .RowCount - 1 Then
                Else
                    If JS_fIsNull(.Item("OffAcctID1", i).Value, "").Equals("") Then
                        .Item("OffAcctID1", i).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCell = False
                    End If

                    ' A zero BaseAmt marks both BaseAmt1 and BaseAmt2, since filling either one
                    ' satisfies the rule.
                    If .Item("BaseAmt", i).Value = 0 Then
                        .Item("BaseAmt1", i).ErrorText = "Ô này hoặc Ô " & dgvDetail.Columns("BaseAmt2").HeaderText & " bắt buộc nhập."
                        .Item("BaseAmt2", i).ErrorText = "Ô này hoặc Ô " & dgvDetail.Columns("BaseAmt1").HeaderText & " bắt buộc nhập."
                        RequiredCell = False
                    End If

                    ' With OrglRate above 1, equal original and base amounts are rejected.
                    ' Example: at a rate of 23,000, an original of 100 should give a base of
                    ' 2,300,000, so 100 and 100 fail.
                    If .Item("OrglRate", i).Value > 1 AndAlso .Item("OrglAmt1", i).Value = .Item("BaseAmt1", i).Value Then
                        .Item("OrglAmt1", i).ErrorText = "Nguyên tệ không thể bằng Hạch toán khi tỉ giá <>1."
                        RequiredCell = False
                    End If

                    ' Any non-zero BaseAmt2 needs an OffAcctID2 to post to.
                    If .Item("BaseAmt2", i).Value <> 0 Then
                        If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Equals("") Then
                            .Item("OffAcctID2", i).ErrorText = "Ô này bắt buộc nhập."
                            RequiredCell = False
                        End If
                    End If

                    ' When IsInvVAT is set and BaseAmt2 is non-zero, a VATID is required if
                    ' OffAcctID2 contains "133" or "3331". The test is a substring match, so
                    ' longer account codes containing these digits also qualify.
                    If .Item("BaseAmt2", i).Value <> 0 AndAlso _apSetup.IsInvVAT Then
                        If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("133") _
                        OrElse JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("3331") Then
                            If JS_fIsNull(.Item("VATID", i).Value, "").Equals("") Then
                                .Item("VATID", i).ErrorText = "Ô này bắt buộc nhập."
                                RequiredCell = False
                            End If
                        End If
                    End If

                    ' BaseAmt must equal BaseAmt1 plus BaseAmt2. Example: 700 and 70 require a
                    ' BaseAmt of 770; 760 is marked with the column-formula message.
                    If .Item("BaseAmt1", i).Value + .Item("BaseAmt2", i).Value - .Item("BaseAmt", i).Value <> 0 Then
                        .Item("BaseAmt", i).ErrorText = "Cột: " & dgvDetail.Columns("BaseAmt").HeaderText & " = " & dgvDetail.Columns("BaseAmt1").HeaderText & " + " & dgvDetail.Columns("BaseAmt2").HeaderText & ""
                        RequiredCell = False
                    End If

                    ' Under IsInvVAT, choosing a VATID also requires OffAcctID2.
                    If Not JS_fIsNull(.Item("VATID", i).Value, "").Equals("") AndAlso _apSetup.IsInvVAT Then
                        If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Equals("") Then
                            .Item("OffAcctID2", i).ErrorText = "Ô này bắt buộc nhập."
                            RequiredCell = False
                        End If
                    End If

                    ' Rows with IsDebt above 0 need both an ObjectID and a RefID.
                    If .Item("IsDebt", i).Value > 0 Then
                        If JS_fIsNull(.Item("ObjectID", i).Value, "").Equals("") Then
                            .Item("ObjectID", i).ErrorText = "Ô này bắt buộc nhập."
                            RequiredCell = False
                        End If

                        If JS_fIsNull(.Item("RefID", i).Value, "").Equals("") Then
                            .Item("RefID", i).ErrorText = "Ô này bắt buộc nhập."
                            RequiredCell = False
                        End If
                    End If

                    ' Sub-account requirements are checked per row, so each checked row costs one
                    ' RequiredSub round trip.
                    If Not RequiredSub(i) Then RequiredCell = False
                End If

            Next i
        End With

        If RequiredCell = False Then SuperTabControl3.SelectedTabIndex = 0

    End Function

    ''' <summary>
    ''' Checks the invoice fields, but only when the setup uses VAT invoices and iData is non-zero;
    ''' otherwise it passes at once. Rows are selected as in the VATID rule of RequiredCell:
    ''' BaseAmt2 non-zero and OffAcctID2 containing "133" or "3331". For those rows, InvSeri, InvNo,
    ''' InvName, TaxCode and InvRemarks must be filled in VatGrid at the same row index. Failure
    ''' opens page 1 of SuperTabControl3.
    ''' </summary>
    Private Function RequiredInv() As Boolean
        If Not _apSetup.IsInvVAT Then Return True
        If Convert.ToByte(nudiData.Value) = 0 Then Return True

        RequiredInv = True

        VatGrid.ErrorClear()

        With dgvDetail
            .ErrorClear()

            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("OffAcctID1", i).Value, "").Equals("") AndAlso .Item("BaseAmt", i).Value = 0 AndAlso i = .RowCount - 1 Then
                Else
                    If .Item("BaseAmt2", i).Value <> 0 Then
                        If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("133") _
                        OrElse JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("3331") Then
                            With VatGrid
                                If JS_fIsNull(.Item("InvSeri", i).Value, "").Equals("") Then
                                    .Item("InvSeri", i).ErrorText = "Ô này bắt buộc nhập."
                                    RequiredInv = False
                                End If
                                If JS_fIsNull(.Item("InvNo", i).Value, "").Equals("") Then
                                    .Item("InvNo", i).ErrorText = "Ô này bắt buộc nhập."
                                    RequiredInv = False
                                End If
                                If JS_fIsNull(.Item("InvName", i).Value, "").Equals("") Then
                                    .Item("InvName", i).ErrorText = "Ô này bắt buộc nhập."
                                    RequiredInv = False
                                End If
                                If JS_fIsNull(.Item("TaxCode", i).Value, "").Equals("") Then
                                    .Item("TaxCode", i).ErrorText = "Ô này bắt buộc nhập."
                                    RequiredInv = False
                                End If
                                If JS_fIsNull(.Item("InvRemarks", i).Value, "").Equals("") Then
                                    .Item("InvRemarks", i).ErrorText = "Ô này bắt buộc nhập."
                                    RequiredInv = False
                                End If
                            End With
                        End If
                    End If
                End If
            Next i
        End With

        If RequiredInv = False Then SuperTabControl3.SelectedTabIndex = 1
    End Function

    ''' <summary>
    ''' Registers OffAcctID1, and OffAcctID2 when BaseAmt2 is non-zero, in an AP_RequireSubAcct
    ''' under the form's RowID, then saves and checks it. The resulting Is flags decide which of
    ''' JobID, CostID and ACode1ID to ACode5ID must be filled. OrElse means the empty-string
    ''' comparison runs only when the cell value is not DBNull.
    ''' </summary>
    Private Function RequiredSub(ByVal _Row As Integer) As Boolean
        Dim cls As ALL.AP_RequireSubAcct
        RequiredSub = True
        cls = New ALL.AP_RequireSubAcct

        With dgvDetail
            cls.SessionID = RowID
            cls.RowAdd(Funs.JS_fIsNull(.Item("OffAcctID1", _Row).Value, ""))
            If .Item("BaseAmt2", _Row).Value <> 0 Then
                cls.RowAdd(Funs.JS_fIsNull(.Item("OffAcctID2", _Row).Value, ""))
            End If

            cls.Save()
            cls.Check()

            If cls.IsJob Then
                If .Item("JobID", _Row).Value Is DBNull.Value OrElse .Item("JobID", _Row).Value = "" Then
                    .Item("JobID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
            If cls.IsCost Then
                If .Item("CostID", _Row).Value Is DBNull.Value OrElse .Item("CostID", _Row).Value = "" Then
                    .Item("CostID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
            If cls.IsACode1 Then
                If .Item("ACode1ID", _Row).Value Is DBNull.Value OrElse .Item("ACode1ID", _Row).Value = "" Then
                    .Item("ACode1ID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
            If cls.IsACode2 Then
                If .Item("ACode2ID", _Row).Value Is DBNull.Value OrElse .Item("ACode2ID", _Row).Value = "" Then
                    .Item("ACode2ID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
            If cls.IsACode3 Then
                If .Item("ACode3ID", _Row).Value Is DBNull.Value OrElse .Item("ACode3ID", _Row).Value = "" Then
                    .Item("ACode3ID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
            If cls.IsACode4 Then
                If .Item("ACode4ID", _Row).Value Is DBNull.Value OrElse .Item("ACode4ID", _Row).Value = "" Then
                    .Item("ACode4ID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
            If cls.IsACode5 Then
                If .Item("ACode5ID", _Row).Value Is DBNull.Value OrElse .Item("ACode5ID", _Row).Value = "" Then
                    .Item("ACode5ID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredSub = False
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Each save attempt creates a new RowID and uses it as the session that ties SaveDetail's
    ''' staged detail rows to the header save. The order is validate, stage detail, number,
    ''' duplicate check, header save. Any step that fails ends the attempt.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim lngAction As Byte

        _IsCalculating = False

        RowID = Funs.JS_NewID()

        If Not BefSave() Then Exit Sub

        ' Detail is staged through CB_spPRVoucherDetailTmp_Save before the header. If staging
        ' fails, no number is drawn and the header is not saved.
        If Not SaveDetail(RowID) Then Exit Sub

        ' AutoID runs only after validation and staging have passed, so an automatic number is
        ' requested only for a voucher that is about to be saved.
        If Not AutoID() Then Exit Sub

        ' JS_DupEntryID receives the TransID, this voucher's MRowID and the number. If it reports
        ' a duplicate, the error is set on the number box and the header is not saved.
        If Funs.JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            Common.AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' The mode is captured before Save, so the audit label records whether this save added or
        ' edited the voucher.
        lngAction = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, IIf(lngAction = JS_eStatus.AddNew, "Add", "Edit"), txtDocumentID.Text, nudBaseAmt.Value)
        End If
    End Sub

    Private Function Save() As Boolean
        Dim bRes As Boolean
        Dim sqlTrans As SqlTransaction
        Dim sqlComm As New SqlCommand()
        Dim sqlConn As New SqlConnection(Common.AP_Code.CNN)


        Try
            sqlConn.Open()
            sqlTrans = sqlConn.BeginTransaction("A")
            With sqlComm
                .Connection = sqlConn
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = sqlTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "CB_spPRVoucher_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)

                .Parameters.AddWithValue("@CashAcctID", cmbCashAcctID.Text)
                .Parameters.AddWithValue("@PRTypeID", cmbPRTypeID.Text)
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@OrglAmt", nudOrglAmt.Value)
                .Parameters.AddWithValue("@BaseAmt", nudBaseAmt.Value)
                .Parameters.AddWithValue("@VoucherCount", txtVoucherCount.Text)
                .Parameters.AddWithValue("@VoucherNumber", txtVoucherNumber.Text)
                .Parameters.AddWithValue("@BankVoucher", txtBankVoucher.Text)

                .Parameters.AddWithValue("@ShiftID", cmbShiftID.Text)

                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)

                .Parameters.AddWithValue("@AutomaticText", Funs.JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)

                .ExecuteNonQuery()

            End With

            sqlTrans.Commit()
            Bindings.EndEdit()
            bRes = True
        Catch ex As Exception
            ' A failing Rollback is caught and ignored, so the original error message is the one
            ' shown.
            Try
                sqlTrans.Rollback()
            Catch ex2 As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlComm.Dispose()
        End Try
        Save = bRes
    End Function

    ''' <summary>
    ''' RejectChanges returns _dataTable to its last accepted state: rows added by Add or Copy
    ''' disappear and edited values revert. Detail is then reloaded from the database for whichever
    ''' voucher is now current.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dataTable.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Runs on every change of the bar's state. The setup and _Trans are re-created each time, so
    ''' setup changes take effect at the next mode change. In entry modes the detail tab is forced
    ''' open, and the rate is fixed at 1 and locked when the currency equals the setup's BaseID.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _apSetup = New Libs.JS_APSetup
        _Trans = New Libs.JS_Trans(TransID)
        _Entry.ActionStatus = Status

        If Status > JS_eStatus.View Then
            SuperTabControl1.SelectedTabIndex = 1
            If String.Compare(cmbOrglID.Text, _apSetup.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
            btnRate.Enabled = nudOrglRate.Enabled
        End If
        ' The list and the DPR, BC and Debt buttons are enabled in opposite states of CloseButton,
        ' so the list is usable exactly when those buttons are not.
        dgvList.Enabled = Me.CloseButton
        ' Users can never add grid rows directly; detail rows are created in code, for example by
        ' DataAddRow.
        dgvDetail.AllowUserToAddRows = False
        VatGrid.AllowUserToAddRows = False

        btnDPR.Enabled = Not Me.CloseButton
        btnBC.Enabled = Not Me.CloseButton
        btnDebt.Enabled = Not Me.CloseButton
        ' btnID follows CanEdit in view mode, is enabled when adding, and is disabled in every
        ' other mode.
        btnID.Enabled = IIf(Status = JS_eStatus.View, CanEdit, IIf(Status = JS_eStatus.AddNew, True, False))

        ' These lines only ever disable the number box, for automatic numbering or edit mode;
        ' nothing in this handler enables it again.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = JS_eStatus.Edit Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Sends every surviving detail row to CB_spPRVoucherDetailTmp_Save under _SessionID. Unchanged
    ''' rows are marked Added, so the whole voucher is resent rather than only the edits. iRow is
    ''' renumbered from the table position, deleted rows are skipped and not sent at all, and
    ''' UpdateCommand reuses the insert command so Added and Modified rows take the same path.
    ''' Example: rows A (unchanged), B (deleted) and C (modified) send A with iRow 1 and C with iRow
    ''' 3.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim bRes As Boolean
        Dim sqlIns As New SqlCommand()
        Dim sqlUpd As New SqlCommand()
        Dim sqlConn As New SqlConnection(Common.AP_Code.CNN)
        Dim sqlDat As New SqlDataAdapter
        Dim i As Integer

        Try
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            For i = 0 To _detailTable.Rows.Count - 1
                If _detailTable.Rows(i).RowState = DataRowState.Deleted Then
                    Continue For
                Else
                    ' SetAdded works only on Unchanged rows, which is why it is applied only in
                    ' that state. Added and Modified rows are already picked up by GetChanges.
                    If _detailTable.Rows(i).RowState = DataRowState.Unchanged Then _detailTable.Rows(i).SetAdded()
                    _detailTable.Rows(i)("iRow") = i + 1
                    _detailTable.Rows(i).EndEdit()
                End If
            Next

            If sqlConn.State <> ConnectionState.Open Then sqlConn.Open()

            With sqlDat

                .InsertCommand = sqlIns
                With .InsertCommand
                    .Connection = sqlConn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "CB_spPRVoucherDetailTmp_Save"
                    ' @SRowID comes from each row's RowID column, which Copy cleared in the copied
                    ' rows.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@DPRMRowID", SqlDbType.VarChar, 50, "DPRMRowID")
                    .Parameters.Add("@DPRDRowID", SqlDbType.VarChar, 50, "DPRDRowID")
                    .Parameters.Add("@OffAcctID1", SqlDbType.VarChar, 30, "OffAcctID1")
                    .Parameters.Add("@ObjectID", SqlDbType.VarChar, 30, "ObjectID")
                    .Parameters.Add("@DebtID", SqlDbType.VarChar, 50, "DebtID")
                    .Parameters.Add("@OrglID", SqlDbType.VarChar, 30, "OrglID")
                    .Parameters.Add("@OrglRate", SqlDbType.Decimal, 30, "OrglRate")
                    .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                    .Parameters.Add("@OffAcctID2", SqlDbType.VarChar, 20, "OffAcctID2")
                    .Parameters.Add("@OrglAmt1", SqlDbType.Decimal, 20, "OrglAmt1")
                    .Parameters.Add("@BaseAmt1", SqlDbType.Decimal, 20, "BaseAmt1")
                    .Parameters.Add("@OrglAmt2", SqlDbType.Decimal, 20, "OrglAmt2")
                    .Parameters.Add("@BaseAmt2", SqlDbType.Decimal, 20, "BaseAmt2")
                    .Parameters.Add("@OrglAmt", SqlDbType.Decimal, 20, "OrglAmt")
                    .Parameters.Add("@BaseAmt", SqlDbType.Decimal, 20, "BaseAmt")
                    .Parameters.Add("@JobID", SqlDbType.VarChar, 20, "JobID")
                    .Parameters.Add("@CostID", SqlDbType.VarChar, 20, "CostID")
                    .Parameters.Add("@ACode1ID", SqlDbType.VarChar, 20, "ACode1ID")
                    .Parameters.Add("@ACode2ID", SqlDbType.VarChar, 20, "ACode2ID")
                    .Parameters.Add("@ACode3ID", SqlDbType.VarChar, 20, "ACode3ID")
                    .Parameters.Add("@ACode4ID", SqlDbType.VarChar, 20, "ACode4ID")
                    .Parameters.Add("@ACode5ID", SqlDbType.VarChar, 20, "ACode5ID")
                    .Parameters.Add("@InvForm", SqlDbType.NVarChar, 50, "InvForm")
                    .Parameters.Add("@InvCode", SqlDbType.NVarChar, 50, "InvCode")
                    .Parameters.Add("@InvSeri", SqlDbType.NVarChar, 50, "InvSeri")
                    .Parameters.Add("@InvNo", SqlDbType.NVarChar, 250, "InvNo")
                    .Parameters.Add("@InvDate", SqlDbType.DateTime, 250, "InvDate")
                    .Parameters.Add("@InvName", SqlDbType.NVarChar, 250, "InvName")
                    .Parameters.Add("@InvAddress", SqlDbType.NVarChar, 250, "InvAddress")
                    .Parameters.Add("@TaxCode", SqlDbType.NVarChar, 250, "TaxCode")
                    .Parameters.Add("@InvRemarks", SqlDbType.NVarChar, 250, "InvRemarks")
                    .Parameters.Add("@InvMode", SqlDbType.NVarChar, 250, "InvMode")
                    .Parameters.Add("@IsImpInv", SqlDbType.Bit, 250, "IsImpInv")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                    ' @SessionID has a fixed value, the same for every row, unlike the
                    ' column-mapped parameters above.
                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With

                .UpdateCommand = .InsertCommand

                Dim dtChg As DataTable
                ' GetChanges returns Nothing when no row is Added or Modified; Update is then
                ' skipped and the method still reports success.
                dtChg = _detailTable.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dtChg Is Nothing Then
                    .Update(dtChg)
                End If

                bRes = True
            End With
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlDat.Dispose()
            sqlIns.Dispose()
            sqlUpd.Dispose()
        End Try
        SaveDetail = bRes
    End Function

    ''' <summary>
    ''' In view mode, opens the number-change dialog with the current number as both old and new
    ''' values and applies the new number only on OK. In any other mode it asks AutoID for a fresh
    ''' number, which does nothing in edit mode under automatic numbering.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = JS_eStatus.View Then
            With New ALL.JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With

        Else
            Call AutoID()
        End If
    End Sub

    ''' <summary>
    ''' Appends a detail row with JS_sDataAddRow and pre-fills it. Its amount is the header BaseAmt
    ''' minus the detail BaseAmt summary, raised to 0 if negative; for example, a header of 1,000
    ''' with 700 in detail gives 300 in all four amount columns. The rate is 1 in the base currency.
    ''' Job, cost and the five analysis codes come from the selected profile, and the invoice name,
    ''' address, tax code, form, code and series come from the selected object. Empty DPR links and
    ''' DebtID leave the row editable under LockCell.
    ''' </summary>
    Private Sub DataAddRow()
        Dim VatAmt As Decimal

        Subs.JS_sDataAddRow(_detailTable)
        VatAmt = nudBaseAmt.Value - dgvDetail.SummaryGet("BaseAmt")
        If VatAmt < 0 Then VatAmt = 0

        With _detailTable.Rows(_detailTable.Rows.Count - 1)
            .Item("DPRMRowID") = ""
            .Item("DPRDRowID") = ""
            .Item("DebtID") = ""
            .Item("ObjectID") = cmbObjectID.Text

            .Item("OrglID") = _apSetup.BaseID
            .Item("OrglRate") = 1
            .Item("OrglAmt1") = VatAmt
            .Item("BaseAmt1") = VatAmt
            .Item("OrglAmt") = VatAmt
            .Item("BaseAmt") = VatAmt

            .Item("JobID") = cmbProfileID.ColValue("JobID")
            .Item("CostID") = cmbProfileID.ColValue("CostID")
            .Item("ACode1ID") = cmbProfileID.ColValue("ACode1ID")
            .Item("ACode2ID") = cmbProfileID.ColValue("ACode2ID")
            .Item("ACode3ID") = cmbProfileID.ColValue("ACode3ID")
            .Item("ACode4ID") = cmbProfileID.ColValue("ACode4ID")
            .Item("ACode5ID") = cmbProfileID.ColValue("ACode5ID")

            .Item("InvName") = cmbObjectID.ColValue("ObjectName")
            .Item("InvAddress") = cmbObjectID.ColValue("Address")
            .Item("TaxCode") = cmbObjectID.ColValue("TaxCode")
            .Item("InvForm") = cmbObjectID.ColValue("InvForm")
            .Item("InvCode") = cmbObjectID.ColValue("InvCode")
            .Item("InvSeri") = cmbObjectID.ColValue("InvSeri")

        End With
    End Sub

    Private Function AutoID() As Boolean
        AutoID = True
        If Not _Trans.IsAuto Then
            If Funs.JS_fErrorPro(txtDocumentID, Status, "") Then Return False
        Else
            If Status = JS_eStatus.Edit Then Exit Function
            Dim cls As New Libs.JS_Automatic
            With cls
                .BranchID = cmbBranchID.Text
                .iData = nudiData.Value
                .TransID = TransID
                .ObjectID = cmbObjectID.Text
                .AccountID = cmbCashAcctID.Text
                .TransDate = cldDocumentDate.Value
                If .CreateID() Then
                    txtDocumentID.Text = .DocumentID
                    txtDocumentID.Tag = .AutomaticText
                Else
                    txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    AutoID = False
                End If
            End With
        End If
    End Function

End Class
