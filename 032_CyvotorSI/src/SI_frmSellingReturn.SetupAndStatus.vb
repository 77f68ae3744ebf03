' Runs the selling-return entry screen: it binds the header controls to `bds`, fills the combos
' and grids on load, and manages tab navigation, drill-down opening, approval, close and lock
' actions. `Me_Load` sets `TransID` to "ST" and creates `_Trans`, `_Entry` and `_Stamp`. It then
' builds the combos and grids, loads the list, binds controls and adds the status button, in that
' order. `Me_Activated` visits every tab once and then tries to open a drill-down row. Moving to
' another list row changes `lblMRowID`, whose handler calls `LockEntry` and, on the detail tab,
' `LoadDetail`. Throughout, `Status` above 1 blocks detail loading and keeps the list tab from
' being shown.
Imports Cyvotor.Libs
Imports Cyvotor.ALL


Partial Public Class SI_frmSellingReturn
    Inherits JS_Form
#Region " Methods & Fields of Form "
    ''' <summary>
    ''' Links each control property to a column of `bds`, with formatting enabled by the fourth
    ''' argument, so every control follows `bds.Current`. Binding the same property twice throws in
    ''' Windows Forms, so this must run only once, as `Me_Load` does.
    ''' </summary>
    Private Sub Bind()
        ' Bind text to Label Left Click on Grid
        lblMRowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MRowID", True))
        lblSIID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "SIID", True))
        lblStampID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "StampID", True))
        lblIRSMRowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "IRSMRowID", True))

        ' Bind text to Control in Tab Detail <Nhập>
        txtDocumentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DocumentID", True))
        ' Date pickers here bind their Value property, so a DBNull or non-date column value goes
        ' through the binding's formatting rather than plain text.
        cldDocumentDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "DocumentDate", True))
        cldDebtDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "DebtDate", True))

        txtMemoVN.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "MemoEG", True))

        cmbProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "BranchID", True))
        cmbCusObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ObjectID", True))    ' Customer
        cmbInvObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvObjectID", True))
        cmbSalesmanID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "SalesmanID", True))
        cmbPaymentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "PaymentID", True))
        cmbContractID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ContractID", True))

        ' Bind to Detail Control <Kế toán>
        nudiData.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "iData", True))
        nudiApp.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "iStatus", True))

        cmbOrglID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "OrglID", True))           ' Đồng tiền
        ' The rate's decimal places are set later in `Me_Load` from `_AP.DecRate`, so the bound
        ' value is shown with that precision.
        nudOrglRate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "OrglRate", True))      ' Tỉ giá

        cmbDebtAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "VATAcctID", True))
        cmbVATCostAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "VATCostAcctID", True))
        cmbJobID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "JobID", True))

        cmbACode1ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "ACode5ID", True))

        ' Invoice
        txtInvForm.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvSeri", True))
        txtInvNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvNo", True))
        nudInvValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "InvValue", True))
        cldInvDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", bds, "InvDate", True))

        txtInvName.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvName", True))
        txtInvAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvAddress", True))
        txtTaxCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "TaxCode", True))
        txtInvBuyer.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvBuyer", True))
        txtInvRemarks.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvRemarks", True))
        txtInvMode.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "InvMode", True))

        ' Development
        cmbTransporterID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "TransporterID", True))
        cmbDevNationID.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevNationID", True))
        txtDevAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevName", True))
        txtDevPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevPayment", True))
        txtDevReceiver.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevShipper", True))
        txtDevDriver.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevDriver", True))
        txtDevTruck.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "DevTruck", True))

        ' Customer Approve
        txtCusNumber.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "CusNumber", True))
        ' Unlike the other date pickers, this one is bound through Text rather than Value.
        cldCusDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "CusDate", True))
        txtCusContract.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "CusContract", True))
        txtCusItem.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "CusItem", True))
        txtCusTruck.DataBindings.Add(New System.Windows.Forms.Binding("Text", bds, "CusTruck", True))


        ' The check boxes bind Checked; a change to `IsHadSV` fires `chkIsHadSV_CheckedChanged`,
        ' which adjusts the edit and delete buttons.
        chkIsFixedCost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsFixedCost", True))
        chkIsHadSV.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsHadSV", True))
        chkIsLocked.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsLocked", True))
        chkIsNoneVAT.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsNoneVAT", True))
        chkIsVATCost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", bds, "IsVATCost", True))

    End Sub
    ''' <summary>
    ''' Sets the action bar status to 1 when `bds` holds at least one row and to 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Runs on every activation; the tab walk happens once per form instance, guarded by
    ''' `_ControlCreated`, while `OpenMRowID` is retried each time.
    ''' </summary>
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Create all SuperTabControl1 (Entry header data)
        If Not _ControlCreated Then
            ' With the detail tab shown, each tab of `SuperTabControl2` (3 to 0) and of
            ' `SuperTabControl3` (1 to 0) is selected in turn, so their child controls are created
            ' before any data is shown. The list tab is then restored.
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 3
            SuperTabControl2.SelectedTabIndex = 2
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
    ''' Consumes a one-shot drill-down request from `MenuRun`: it exits unless `IsThrilldown` is
    ''' set, and it clears the flag before searching, so later activations do not search again.
    ''' </summary>
    Private Sub OpenMRowID()
        ' Check in can run opened ?
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False

        dgvList.FindClear()
        Dim _where As String = dgvList.SQLException
        ' Single quotes are doubled so the ID stays one SQL literal. For example, "A'1" becomes
        ' 'A''1', giving " WHERE (G.MRowID='A''1')", or " WHERE X=1 AND (G.MRowID='A''1')" when
        ' the grid already has the filter "X=1".
        Dim _rowID As String = Replace(MenuRun.RowID, "'", "''")
        If _where.Equals("") Then
            _where = " WHERE (G.MRowID='" & _rowID & "')"
        Else
            _where = " WHERE " & _where & " AND (G.MRowID='" & _rowID & "')"
        End If
        Me.Find(_where, "")
        ' Selecting the detail tab raises `SuperTabControl1_SelectedTabChanged`, which loads the
        ' detail for the row the search bound.
        SuperTabControl1.SelectedTabIndex = 1

    End Sub
    ''' <summary>
    ''' Order matters here: `_Entry` must exist before `ButtonStatus` hands it to the status button
    ''' and before any `LockEntry` call, and the grids are created before `dgvList.Find` fills the
    ''' list.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        TransID = "ST"
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ' ----- Combo Header
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)

        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbCusObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbInvObjectID, 2, 1)

        DataLoad.JS_sObjectList(cmbSalesmanID, 0, 3)
        ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        ComboCF.JS_sCFNationList(cmbDevNationID, "", True)
        ComboCF.JS_sCFTransporterList(cmbTransporterID)

        ' ----- Combo Detail 
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATCostAcctID, "(AccountID LIKE '6%')", True, True)

        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True, True)

        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)

        ' Create Grid and Combo
        Me.Grid()
        Me.GridDetail()
        Me.GridAcct()

        ' Load Data to Grid
        dgvList.Find()

        'Bind Text
        Me.Bind()
        Me.ButtonStatus()

        ' Setting Attribute for Control
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        JS_ActionBar1.SubMenuAdd("Print", "Hóa đơn GTGT", "Inv", DevComponents.DotNetBar.eShortcut.CtrlH)

        ' Setting Only Entry Data All Grid Data must be Define
        nudiData.Minimum = 0
        nudInvValue.Minimum = 0
        nudInvValue.DecimalPlaces = 0

        nudOrglRate.Minimum = 0
        nudOrglRate.DecimalPlaces = _AP.DecRate
        ' `nudiData` is unlocked only when dual-book mode is off; otherwise it keeps the lock
        ' state it already had.
        If Not _AP.IsDualBook Then
            nudiData.LockedEdit = False
        End If

        Dim _sv As New AP_clsConfig
        ' The SO button is shown or hidden according to the "SO" setting in `AP_clsConfig`.
        btnSOID.Visible = _sv.IsVisible("SO")

    End Sub
    ''' <summary>
    ''' Ctrl+digit shortcuts: 1 opens the list (refused when `Status` &gt; 1), 2 opens the detail,
    ''' 3–6 select tabs 0–3 of `SuperTabControl2`, and 7–8 select tabs 0–1 of `SuperTabControl3`.
    ''' Ctrl+9 runs `btnSI_Click` only while `btnSI` is enabled.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Exit Select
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
                    SuperTabControl2.SelectedTabIndex = 3

                Case Keys.D7, Keys.NumPad7
                    SuperTabControl3.SelectedTabIndex = 0
                Case Keys.D8, Keys.NumPad8
                    SuperTabControl3.SelectedTabIndex = 1

                Case Keys.D9, Keys.NumPad9
                    If Not btnSI.Enabled Then Exit Select
                    btnSI_Click(btnSI, New System.EventArgs())
            End Select
        End If
    End Sub

    ' Control Methods
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' When `Status` > 1 the list tab cannot be shown; setting tab 1 raises this event again,
        ' and that second pass exits at the check below without loading detail.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then _
           SuperTabControl1.SelectedTabIndex = 1

        ' Detail is reloaded on every switch to the detail tab, using the `MRowID` bound from the
        ' current list row.
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub       ' Ko khi tạo mới
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
    ''' <summary>
    ''' `LockEntry` runs even while the list tab is showing, so the action-bar buttons match the
    ''' current row. Detail loading waits until the detail tab is selected, and the tab handler does
    ''' it then.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(sender As Object, e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub                   ' Ko khi tạo mới
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ' MultiApproval and Mark Status
    Private Sub ButtonStatus()
        ' Builds the status drop-down, gives it `_Entry`, and adds it to the tab strip of
        ' `SuperTabControl1`; item clicks and expand changes both go to `ButtonStatus_Click`.
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    Private Sub ButtonStatus_Click(sender As Object, e As System.EventArgs)
        ' `sender.Tag` is read late-bound from an Object, and its text picks the branch in
        ' `ButtonStatus(String)`.
        ButtonStatus(CStr(sender.Tag))
    End Sub
    Private Sub ButtonStatus(_btnID As String)

        ' "AP" and "RL" go through approval with 2 and 1. "CL"/"OP" call `_Entry.Update(2, 1|0)`,
        ' and "LK"/"UL" call `_Entry.Update(3, 1|0)`, mirroring `IsClosed` or `IsLocked` into the
        ' current grid row only when Update returns True. Every ID, matched or not, ends with
        ' `LockEntry`.
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)

            Case "CL"
                ' Writes into `dgvList.CurrentRow`, so a list row must be current when this runs.
                If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP"   ' Mở khóa
                If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False

            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False

            Case "AT"   ' Attachment
                Dim frm As New JS_frmFileEmbedList
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = CStr(txtDocumentID.Text)

                    .ShowDialog(Me)
                End With
            Case "MSG"  ' Message Log of Entry
                ' The detail tab is selected first, so the bound header fields passed below belong
                ' to the loaded entry.
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New UT_frmMessage
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = CStr(txtDocumentID.Text)
                    .Subject = CStr(txtMemoVN.Text)

                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub
    ''' <summary>
    ''' With multi-step approval (`iAppS` &gt; 0), the log dialog gets the current status and the
    ''' detail grid's summed `BaseAmtAftVAT`, and its final `iAppStatus` is copied back. Otherwise
    ''' `_Entry.Update(1, _iApp)` sets the status directly; for example, "RL" sets `nudiApp` to 1 if
    ''' the update succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim frm As New AP_frmApprovedLog
            With frm
                .TransID = TransID
                .MRowID = lblMRowID.Text

                .BranchID = cmbBranchID.Text
                .DocumentID = CStr(txtDocumentID.Text)

                .iAppStatus = CByte(nudiApp.Value)
                .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()

                ' Reload
                nudiApp.Value = .iAppStatus
            End With
            ' Disposed only after `iAppStatus` has been read back in the With block.
            frm.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp    ' Quick Approved 
        End If
    End Sub

    ' Lock or UnLock Grid Error
    Private Sub LockEntry()
        Dim _Entry As JS_Entry = Me._Entry
        ' `ActionStatus` and `MenuAllow` are set before `EntryLoad`, and the loaded entry's values
        ' replace `iStatus`, `iApp` and the edit and delete enablement.
        _Entry.ActionStatus = Status
        _Entry.MenuAllow = MenuAllow
        _Entry.EntryLoad(lblMRowID.Text)

        nudiStatus.Value = _Entry.iStatus
        nudiApp.Value = _Entry.iApp

        JS_ActionBar1.DelEnable = _Entry.CanDel
        JS_ActionBar1.EditEnable = _Entry.CanEdit

        ' Overrides the entry's permissions. For example, with `iStatus` = 1, or with `IsHadSV`
        ' checked, both Delete and Edit are disabled even if `CanDel` and `CanEdit` are True.
        If chkIsHadSV.Checked OrElse nudiStatus.Value > 0 Then JS_ActionBar1.DelEnable = False     ' Ko cho phép xóa
        If chkIsHadSV.Checked OrElse nudiStatus.Value > 0 Then JS_ActionBar1.EditEnable = False    ' Ko cho phép Update
    End Sub
    ''' <summary>
    ''' Reacts only to user or binding changes outside new-entry mode. Unchecking restores
    ''' `CanDel`/`CanEdit` from the `_Entry` last loaded by `LockEntry`.
    ''' </summary>
    Private Sub chkIsHadSV_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkIsHadSV.CheckedChanged
        If Status > 1 Then Exit Sub                  ' Ko khi tạo mới
        If chkIsHadSV.Checked Then
            JS_ActionBar1.DelEnable = False     ' Ko cho phép xóa
            JS_ActionBar1.EditEnable = False    ' Ko cho phép Update
        Else
            JS_ActionBar1.DelEnable = _Entry.CanDel
            JS_ActionBar1.EditEnable = _Entry.CanEdit
        End If
    End Sub

    ' Grid Click
    Private Sub dgvList_AdvMenuClick(sender As Object, e As System.EventArgs) Handles dgvList.AdvMenuClick
        ' The search runs only when the dialog returns OK, combining the grid's own filter with
        ' the dialog's advanced filter.
        Dim frm As New JS_frmAdvFind
        With frm
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Me.Find(dgvList.SQLWhere, .SQLWhere)
        End With
        frm.Dispose()
    End Sub
    Private Sub dgvList_FindClick(sender As Object, e As System.EventArgs) Handles dgvList.FindClick
        ' Plain find passes only the grid's filter and an empty advanced filter.
        Me.Find(dgvList.SQLWhere, "")
    End Sub
    Private Sub dgvList_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvList.DoubleClick
        ' Double-clicking a row switches to the detail tab, which loads that row's detail through
        ' the tab handler.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub dgvList_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Only right-clicks on a data cell count; header clicks (index −1), other buttons, and a
        ' grid with no current cell exit here.
        If dgvList.CurrentCell Is Nothing OrElse _
           e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse _
           e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub

        Dim _ColumnID As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _ColumnID
            Case "DocumentID", "ObjectID"
                Dim frm As New JS_MenuRun
                With frm
                    ' The grid makes the clicked cell current before it raises this event, so
                    ' RowID from the bound record and EntryID both come from the clicked row.
                    .RowID = lblMRowID.Text
                    .EntryID = CStr(dgvList.Item(_ColumnID, e.RowIndex).Value)
                    ' Both date bounds are the document date, so the target opens on that single
                    ' day.
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value

                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                ' Chứng từ
                Select Case _ColumnID
                    ' A document ID cell opens module SI menu SO, and an object ID cell opens
                    ' module DM menu OBJ; `MenuAll.JS_MenuFR` then receives the configured
                    ' request.
                    Case "DocumentID"
                        With frm
                            .ModuleID = "SI"
                            .MenuID = "SO"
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

End Class
