' Drives the receipt voucher form's list-and-detail workflow. On load it fills the lookup combos,
' builds the detail and VAT grids, loads the master list, adds the status button and binds the
' header controls to the shared Bindings source. Find fills _masterTable from a stored procedure
' and points Bindings, the action bar and the list grid at it. Moving to another list row changes
' lblMRowID, whose handler reloads the entry's permissions through LockEntry and, while the second
' tab is shown, the detail rows through LoadDetail. While Status is above 1, the handlers skip
' these row-driven reloads and keep the second tab selected.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.FX
Imports Cyvotor.Libs.Classes
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.UT
Imports Cyvotor.Libs.DataLoad
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboHR
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.GridCom
Imports Cyvotor.ALL

Partial Public Class CB_frmReceiptVoucher
    Inherits JS_Form

#Region " Grid "
    Private Sub GridDetail()
        Dim Col As New JS_GridCol("RVD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' Each combo column gets its items from a list call with a filter string; OffAcctID1 only
        ' excludes inventory accounts, while OffAcctID2 also excludes cash and debt accounts.
        Dim oColOffAcctID1 As JS_GridColComboEx = dgvDetail.Columns("OffAcctID1")
        JS_sCFAccountList(oColOffAcctID1, "(IsInv=0)", True)

        Dim oColOffAcctID2 As JS_GridColComboEx = dgvDetail.Columns("OffAcctID2")
        JS_sCFAccountList(oColOffAcctID2, "(IsCash=0) AND (IsDebt=0) AND (IsInv=0)", True)

        Dim oColObjectID As JS_GridColComboEx = dgvDetail.Columns("ObjectID")
        ' Uses the same (2, 0) arguments as cmbObjectID in Me_Load, so the grid column and the
        ' header combo offer the same objects.
        JS_sObjectList(oColObjectID, 2, 0)

        Dim oColVATID As JS_GridColComboEx = dgvDetail.Columns("VATID")
        ' Only VAT codes with IsAftVAT=0 and IsOutput=1 are offered here.
        JS_sCFVATList(oColVATID, "(IsAftVAT=0) AND (IsOutput=1)", True)

        Dim oColJobID As JS_GridColComboEx = dgvDetail.Columns("JobID")
        JS_sCFJobList(oColJobID, "", True)

        Dim oColCostID As JS_GridColComboEx = dgvDetail.Columns("CostID")
        JS_sCFCostList(oColCostID, "", True)

        ' The five analysis-code columns are filled with no filter argument.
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
    ''' Set up like dgvDetail but with "RVV" and no combo columns; LoadDetail gives both grids the
    ''' same _detailTable.
    ''' </summary>
    Private Sub GridVAT()
        Dim Col As New JS_GridCol("RVV", VatGrid)
        With VatGrid
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

#End Region

#Region " Binding "
    ''' <summary>
    ''' Each header control is bound to a column of the current row of Bindings, with formatting
    ''' enabled, so moving in the list refreshes every field at once.
    ''' </summary>
    Private Sub Bind()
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

        ' This binding is what raises lblMRowID_TextChanged when the current row changes, which in
        ' turn runs LockEntry and LoadDetail.
        lblMRowID.DataBindings.Add(New Binding("Text", Bindings, "MRowID", True))
    End Sub
#End Region

#Region " Common Function "
    ''' <summary>
    ''' Status 1 when the list has at least one row, 0 when it is empty; Find calls this after each
    ''' reload so the action bar matches whether a current record exists.
    ''' </summary>
    Private Sub LockEdit()
        'Xet Edit, Delete
        If Bindings.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If

    End Sub

#End Region

#Region " Form Event "
    ''' <summary>
    ''' Runs on every activation; only the first time does it show each tab page once and then
    ''' return to index 0, and SuperTabControl1's change handler can load the detail during that
    ''' pass.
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
        ' Called on every activation, but OpenMRowID acts only when a drill-down request is
        ' pending.
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Handles a drill-down from another menu; the IsThrilldown flag is reset first, so each
    ''' request filters the list only once.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim s As String = dgvList.SQLException
        ' Doubling quotes keeps the value inside the SQL literal: RowID A'B becomes
        ' (G.MRowID='A''B'), and with a grid filter X=1 the clause is " WHERE X=1 AND
        ' (G.MRowID='A''B')".
        Dim sRowID As String = CStr(MenuRun.RowID).Replace("'", "''")
        If s.Equals("") Then s = " WHERE (G.MRowID='" & sRowID & "')" Else s = " WHERE " & s & " AND (G.MRowID='" & sRowID & "')"
        Find(s, "")
        SuperTabControl1.SelectedTabIndex = 1

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' For TransID "BR", the cash account list keeps only IDs starting with 112; for any other
        ' TransID it keeps only cash accounts not starting with 112. cmbCashAcctID uses this
        ' filter.
        If TransID.Equals("BR") Then _CashAcctID = "((IsCash=1) AND (AccountID  LIKE '112%'))" Else _CashAcctID = "((IsCash=1) AND (AccountID NOT LIKE '112%'))"

        ' _Entry must exist before ButtonStatus hands it to btnStatus and before LockEntry runs;
        ' _Stamp must exist before LoadDetail reads the stamp.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sCFForgList(cmbOrglID, "")
        JS_sObjectList(cmbObjectID, 2, 0)
        JS_sCFCashAcctList(cmbCashAcctID, _CashAcctID, True, True, True, True)
        JS_sCFPRTypeList(cmbPRTypeID, "(iPRType IN (1,3))", True)

        JS_sHCShiftList(cmbShiftID, "", True)

        Grid()
        GridDetail()
        GridVAT()

        dgvList.Find()
        ' The status button first: binding the list's current row sets lblMRowID, whose LockEntry sets its items.
        ButtonStatus()
        Bind()

        ' Adds Copy under Add with Ctrl+S and GJ under Print with Ctrl+G.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", Keys.Control Or Keys.S)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", Keys.Control Or Keys.G)

        nudiData.Minimum = 0
        ' Decimal places for the rate, original-currency and base amounts come from _apSetup.
        nudOrglRate.Minimum = 0 : nudOrglRate.DecimalPlaces = _apSetup.DecRate
        nudOrglAmt.Minimum = 0 : nudOrglAmt.DecimalPlaces = _apSetup.DecOrgl
        nudBaseAmt.Minimum = 0 : nudBaseAmt.DecimalPlaces = _apSetup.DecBase

        If Not _apSetup.IsDualBook Then nudiData.LockedEdit = False

        ' Both buttons follow the same "DR" config key; Me_KeyDown checks Visible before firing
        ' them.
        Dim o As New AP_clsConfig
        btnBC.Visible = o.IsVisible("DR")
        btnDPR.Visible = o.IsVisible("DR")
    End Sub

    ''' <summary>
    ''' Only Ctrl combinations are handled. Ctrl+1 to Ctrl+6 select tabs, and Ctrl+7, Ctrl+8 and
    ''' Ctrl+B press buttons only when they are enabled (and visible where checked), so a shortcut
    ''' cannot get around the button state.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not e.Control Then Exit Sub
        Select Case e.KeyCode
            Case Keys.D1, Keys.NumPad1
                ' Matches SuperTabControl1_SelectedTabChanged, which does not allow the list tab
                ' while Status is above 1.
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
        ' Setting the index raises this event again; that second pass sees index 1 and stops at
        ' the Status check, so there is no loop.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex <> 1 Then Exit Sub
        If Status > 1 Then Exit Sub

        LoadDetail(lblMRowID.Text)

    End Sub

    ''' <summary>
    ''' Permissions are refreshed on every row change outside editing, but the detail is loaded only
    ''' when the detail tab is showing. Otherwise the tab-change handler loads it when the user
    ''' switches.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub

        LockEntry()

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub


        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Adds the status button as a tab of SuperTabControl1, and sends both its item clicks and its
    ''' expand changes to ButtonStatus_Click.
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
    ''' Dispatches on the sender's Tag. CL/OP update field 2 and LK/UL update field 3, each copying
    ''' the new flag into the current list row only when the update succeeds. A tag that matches no
    ''' case just runs LockEntry.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "AP"
                ' Approve passes level 2 and release passes level 1 to MultiApproval.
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

        ' Each action ends here, so the menu items and edit/delete buttons reflect the entry's new
        ' state.
        LockEntry()
    End Sub
    ''' <summary>
    ''' With multi-step approval (_Trans.iAppS &gt; 0), the log dialog decides the status and its
    ''' result is written back to nudiApp. Otherwise _Entry.Update(1, _iApp) is tried and nudiApp
    ''' changes only when it succeeds.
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
                ' The dialog receives the detail grid's BaseAmtAftVAT summary as the voucher
                ' amount.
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
    ''' Reloads the entry state for the current MRowID using the form's Status and MenuAllow, then
    ''' copies iStatus and iApp into the bound controls and sets the edit, delete and status-menu
    ''' enablement from the Can flags.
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
                ' With no sub-items, the status menu is left as it was, but the numeric fields and
                ' action bar above are already updated.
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

    ''' <summary>
    ''' The grid's own filter is passed as the first where clause and the advanced dialog's filter
    ''' as the second; a cancelled dialog leaves the list unchanged.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim f As New JS_frmAdvFind
        With f
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        f.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' A right-click on a DocumentID or ObjectID cell opens a run-menu for that value. RowID comes
    ''' from the current bound row and EntryID from the clicked row, and both dates are set to the
    ''' document date.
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
#End Region

#Region " Function - SQL "
    ''' <summary>
    ''' A session row is saved first; if Save12 fails, the list keeps its previous data. Replacing
    ''' the Bindings data source moves the current row, so lblMRowID and the header fields follow
    ''' the new first record.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        'Session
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
        ' The stored procedure receives the session ID, both where clauses and the output name in
        ' that order.
        _masterTable = JS_fReturnDataTable("CB_spPRVoucher_Find", arrParameter, arrObject, True)

        Bindings.DataSource = _masterTable
        JS_ActionBar1.BindingBar = Bindings
        dgvList.DataSource = Bindings

        LockEdit()

        'Load Detail
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        ' The detail is loaded only while the detail tab is selected.
        LoadDetail(lblMRowID.Text)

    End Sub

    ''' <summary>
    ''' Loads the detail rows for one voucher and gives the same DataTable to both grids, so an edit
    ''' in one shows in the other. Each grid is cleared first so it rebinds to the new table. Every
    ''' caller passes lblMRowID.Text, which is also the key used for the stamp.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim arrParameter() As String = {"@MRowID"}
        Dim arrObject() As Object = {_MRowID}
        _detailTable = JS_fReturnDataTable("CB_spPRVoucherDetail_Load", arrParameter, arrObject, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _detailTable

        VatGrid.DataSource = Nothing
        VatGrid.DataSource = _detailTable
        ' Must come after the grids are rebound, so that RowCount counts the newly loaded rows.
        LockCell()

        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
    End Sub

    ''' <summary>
    ''' Applies the per-row LockCell to each detail row index from 0 to RowCount - 1; with no rows
    ''' the loop does not run.
    ''' </summary>
    Private Sub LockCell()
        Dim i As Integer = 0
        With dgvDetail
            For i = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub

#End Region

End Class
