' Drives the selling-item entry form. Load fills every lookup combo, builds the list, detail and
' account grids, runs the first list query, binds the header controls to bds and adds the status
' tab and the Copy and Print submenus. On its first activation the form steps through each tab
' strip once, and then OpenMRowID can jump straight to one record requested through MenuRun. When
' the bound MRowID label changes, or a status action runs, LockEntry reloads _Entry and works out
' again which actions are enabled. Most handlers return early while Status is above 1, so record
' switching and detail reloads happen only outside that state.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Partial Public Class SI_frmSellingItem
    Inherits JS_Form

    ''' <summary>
    ''' Makes the account grid editable, with a summary bar and with Enter moving to the next cell.
    ''' It then fills the four account-column dropdowns with the same list call and the same
    ''' arguments.
    ''' </summary>
    Private Sub GridAcct()
        Dim _JS As New JS_GridCol(Me.MenuID & "A", dgvAcct)
        Dim _lookup As JS_GridColComboEx

        With dgvAcct
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' Each named column must be a JS_GridColComboEx, or DirectCast throws
        ' InvalidCastException.
        _lookup = DirectCast(dgvAcct.Columns("InvAcctID"), JS_GridColComboEx)
        ComboCF.JS_sCFAccountList(_lookup, "", True, True)
        _lookup = DirectCast(dgvAcct.Columns("CostAcctID"), JS_GridColComboEx)
        ComboCF.JS_sCFAccountList(_lookup, "", True, True)
        _lookup = DirectCast(dgvAcct.Columns("SaleAcctID"), JS_GridColComboEx)
        ComboCF.JS_sCFAccountList(_lookup, "", True, True)
        _lookup = DirectCast(dgvAcct.Columns("DiscAcctID"), JS_GridColComboEx)
        ComboCF.JS_sCFAccountList(_lookup, "", True, True)

    End Sub

    ''' <summary>
    ''' Binds each header control to a column of bds, with formatting enabled on every binding.
    ''' Moving the bds position refills the whole header, and edits go back into the current row.
    ''' </summary>
    Private Sub Bind()
        ' This binding changes the label text when the current record changes, which raises
        ' lblMRowID_TextChanged and so runs LockEntry and the detail reload.
        Me.lblMRowID.DataBindings.Add(New Binding("Text", Me.bds, "MRowID", True))
        Me.lblStampID.DataBindings.Add(New Binding("Text", Me.bds, "StampID", True))
        Me.lblSOID.DataBindings.Add(New Binding("Text", Me.bds, "SOID", True))
        Me.lblIRSMRowID.DataBindings.Add(New Binding("Text", Me.bds, "IRSMRowID", True))

        Me.txtDocumentID.DataBindings.Add(New Binding("Text", Me.bds, "DocumentID", True))
        Me.cldDocumentDate.DataBindings.Add(New Binding("Value", Me.bds, "DocumentDate", True))
        Me.cldDebtDate.DataBindings.Add(New Binding("Value", Me.bds, "DebtDate", True))
        Me.txtMemoVN.DataBindings.Add(New Binding("Text", Me.bds, "MemoVN", True))
        Me.txtMemoEG.DataBindings.Add(New Binding("Text", Me.bds, "MemoEG", True))


        Me.cmbProfileID.DataBindings.Add(New Binding("Text", Me.bds, "ProfileID", True))
        Me.cmbBranchID.DataBindings.Add(New Binding("Text", Me.bds, "BranchID", True))
        Me.cmbCusObjectID.DataBindings.Add(New Binding("Text", Me.bds, "ObjectID", True))
        Me.cmbInvObjectID.DataBindings.Add(New Binding("Text", Me.bds, "InvObjectID", True))

        Me.cmbSalesmanID.DataBindings.Add(New Binding("Text", Me.bds, "SalesmanID", True))
        Me.cmbPaymentID.DataBindings.Add(New Binding("Text", Me.bds, "PaymentID", True))
        Me.cmbContractID.DataBindings.Add(New Binding("Text", Me.bds, "ContractID", True))

        ' These numeric controls are bound through Text, but LockEntry and MultiApproval also
        ' write their Value directly.
        Me.nudiData.DataBindings.Add(New Binding("Text", Me.bds, "iData", True))
        Me.nudiApp.DataBindings.Add(New Binding("Text", Me.bds, "iApp", True))
        Me.nudiStatus.DataBindings.Add(New Binding("Text", Me.bds, "iStatus", True))

        Me.cmbOrglID.DataBindings.Add(New Binding("Text", Me.bds, "OrglID", True))
        Me.nudOrglRate.DataBindings.Add(New Binding("Value", Me.bds, "OrglRate", True))
        Me.cmbDebtAcctID.DataBindings.Add(New Binding("Text", Me.bds, "DebtAcctID", True))
        Me.cmbVATAcctID.DataBindings.Add(New Binding("Text", Me.bds, "VATAcctID", True))
        Me.cmbVATCostAcctID.DataBindings.Add(New Binding("Text", Me.bds, "VATCostAcctID", True))
        Me.cmbJobID.DataBindings.Add(New Binding("Text", Me.bds, "JobID", True))

        Me.cmbACode1ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode1ID", True))
        Me.cmbACode2ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode2ID", True))
        Me.cmbACode3ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode3ID", True))
        Me.cmbACode4ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode4ID", True))
        Me.cmbACode5ID.DataBindings.Add(New Binding("Text", Me.bds, "ACode5ID", True))

        Me.txtInvForm.DataBindings.Add(New Binding("Text", Me.bds, "InvForm", True))
        Me.txtInvCode.DataBindings.Add(New Binding("Text", Me.bds, "InvCode", True))
        Me.txtInvSeri.DataBindings.Add(New Binding("Text", Me.bds, "InvSeri", True))
        Me.txtInvNo.DataBindings.Add(New Binding("Text", Me.bds, "InvNo", True))
        Me.nudInvValue.DataBindings.Add(New Binding("Value", Me.bds, "InvValue", True))
        Me.cldInvDate.DataBindings.Add(New Binding("Value", Me.bds, "InvDate", True))
        Me.txtInvName.DataBindings.Add(New Binding("Text", Me.bds, "InvName", True))
        Me.txtInvAddress.DataBindings.Add(New Binding("Text", Me.bds, "InvAddress", True))
        Me.txtTaxCode.DataBindings.Add(New Binding("Text", Me.bds, "TaxCode", True))
        Me.txtInvBuyer.DataBindings.Add(New Binding("Text", Me.bds, "InvBuyer", True))
        Me.txtInvRemarks.DataBindings.Add(New Binding("Text", Me.bds, "InvRemarks", True))
        Me.txtInvMode.DataBindings.Add(New Binding("Text", Me.bds, "InvMode", True))

        Me.cmbTransporterID.DataBindings.Add(New Binding("Text", Me.bds, "TransporterID", True))
        Me.cmbDevNationID.DataBindings.Add(New Binding("Text", Me.bds, "DevNationID", True))
        Me.txtDevAddress.DataBindings.Add(New Binding("Text", Me.bds, "DevAddress", True))
        Me.txtDevName.DataBindings.Add(New Binding("Text", Me.bds, "DevName", True))
        Me.txtDevPayment.DataBindings.Add(New Binding("Text", Me.bds, "DevPayment", True))
        Me.txtDevReceiver.DataBindings.Add(New Binding("Text", Me.bds, "DevReceiver", True))
        Me.txtDevShipper.DataBindings.Add(New Binding("Text", Me.bds, "DevShipper", True))
        Me.txtDevDriver.DataBindings.Add(New Binding("Text", Me.bds, "DevDriver", True))
        Me.txtDevTruck.DataBindings.Add(New Binding("Text", Me.bds, "DevTruck", True))

        Me.txtCusNumber.DataBindings.Add(New Binding("Text", Me.bds, "CusNumber", True))
        Me.cldCusDate.DataBindings.Add(New Binding("Text", Me.bds, "CusDate", True))
        Me.txtCusContract.DataBindings.Add(New Binding("Text", Me.bds, "CusContract", True))
        Me.txtCusItem.DataBindings.Add(New Binding("Text", Me.bds, "CusItem", True))
        Me.txtCusTruck.DataBindings.Add(New Binding("Text", Me.bds, "CusTruck", True))

        ' IsHadSV and IsBill feed the edit and delete rules in LockEntry.
        Me.chkIsBill.DataBindings.Add(New Binding("Checked", Me.bds, "IsBill", True))
        Me.chkIsFixedCost.DataBindings.Add(New Binding("Checked", Me.bds, "IsFixedCost", True))
        Me.chkIsHadSV.DataBindings.Add(New Binding("Checked", Me.bds, "IsHadSV", True))
        Me.chkIsLocked.DataBindings.Add(New Binding("Checked", Me.bds, "IsLocked", True))
        Me.chkIsNoneVAT.DataBindings.Add(New Binding("Checked", Me.bds, "IsNoneVAT", True))
        Me.chkIsVATCost.DataBindings.Add(New Binding("Checked", Me.bds, "IsVATCost", True))

    End Sub

    ''' <summary>
    ''' Gives the action bar Status 1 when bds holds at least one row. When bds is empty (Count 0)
    ''' the bar gets Status 0.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus. _ControlCreated makes the tab cycling run
    ''' only once, while OpenMRowID runs each time but exits unless a drill-down request is waiting.
    ''' </summary>
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If Not Me._ControlCreated Then
            ' Visits every tab of each strip once and leaves all three strips on their first tab.
            Me.SuperTabControl1.SelectedTabIndex = 1
            Me.SuperTabControl2.SelectedTabIndex = 3
            Me.SuperTabControl2.SelectedTabIndex = 2
            Me.SuperTabControl2.SelectedTabIndex = 1
            Me.SuperTabControl2.SelectedTabIndex = 0
            Me.SuperTabControl3.SelectedTabIndex = 1
            Me.SuperTabControl3.SelectedTabIndex = 0
            Me.SuperTabControl1.SelectedTabIndex = 0
            Me._ControlCreated = True
        End If
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Handles a one-shot drill-down request. It filters the list to the single MRowID held in
    ''' MenuRun.RowID and then switches to tab 1.
    ''' </summary>
    Private Sub OpenMRowID()
        Dim _SQLException, _SQLWhere As String

        ' Skipped while Status is above 1, so the pending request stays set for a later
        ' activation.
        If Me.Status > 1 Then Exit Sub

        If Me.MenuRun Is Nothing Then Exit Sub
        If Not Me.MenuRun.IsThrilldown Then Exit Sub

        ' The flag is cleared before searching, so later activations do not run the same search
        ' again.
        Me.MenuRun.IsThrilldown = False

        Me.dgvList.FindClear()

        '-- Bo sung Cơ cấu điều khiển UW từng user
        _SQLException = dgvList.SQLException

        ' When dgvList.SQLException is empty, only the MRowID test is used; otherwise both
        ' conditions are joined with AND.
        If _SQLException.Equals("") Then
            ' Single quotes are doubled, so a RowID of O'1 becomes 'O''1' inside the SQL literal.
            _SQLWhere = " WHERE (G.MRowID='" & Replace(Me.MenuRun.RowID, "'", "''") & "')"
        Else
            _SQLWhere = " WHERE " & _SQLException & " AND (G.MRowID='" & Replace(Me.MenuRun.RowID, "'", "''") & "')"
        End If

        Me.Find(_SQLWhere, "")

        ' Selecting tab 1 raises SuperTabControl1_SelectedTabChanged, which loads the detail for
        ' the current MRowID.
        Me.SuperTabControl1.SelectedTabIndex = 1

    End Sub

    ''' <summary>
    ''' TransID is set first because _Trans, _Entry, _Stamp and the profile list are all keyed by
    ''' it. The grids are built before the list query and Bind, and ButtonStatus needs the _Entry
    ''' created here.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        'Define TransID
        Me.TransID = "SI"
        Me._Trans = New Libs.JS_Trans(Me.TransID)
        Me._Entry = New Libs.JS_Entry(Me.TransID)
        Me._Stamp = New Libs.JS_Stamp(Me.TransID)

        '-- Init combo and other stuff
        ComboAP.JS_sAPProfileList(Me.cmbProfileID, Me.TransID)
        ComboAP.JS_sAPBranchList(Me.cmbBranchID, "", True, True)

        ComboCF.JS_sCFForgList(Me.cmbOrglID, "")

        DataLoad.JS_sObjectList(Me.cmbCusObjectID, 2, 1)
        DataLoad.JS_sObjectList(Me.cmbInvObjectID, 2, 1)
        DataLoad.JS_sObjectList(Me.cmbSalesmanID, 0, 3)
        ComboCF.JS_sCFPaymentList(Me.cmbPaymentID, "", True)

        ComboCF.JS_sCFNationList(Me.cmbDevNationID, "", True)
        ComboCF.JS_sCFTransporterList(Me.cmbTransporterID)

        ' Three differently filtered account lists: accounts with IsDebt=1, accounts with IsVAT=1,
        ' and accounts whose AccountID starts with 6.
        ComboCF.JS_sCFAccountList(Me.cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(Me.cmbVATAcctID, "(IsVAT=1)", True, True)
        ComboCF.JS_sCFAccountList(Me.cmbVATCostAcctID, "(AccountID LIKE '6%')", True, True)
        ComboCF.JS_sCFJobList(Me.cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(Me.cmbCostID, "", True, True)

        ComboCF.JS_sCFACode1List(Me.cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(Me.cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(Me.cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(Me.cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(Me.cmbACode5ID, "", True, True)

        Me.Grid()
        Me.GridDetail()
        Me.GridAcct()
        Me.dgvList.Find()

        Me.Bind()
        Me.ButtonStatus()

        '-- SubMenu PopUp
        'SubMenu - Add
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)

        'SubMenu - Print
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        JS_ActionBar1.SubMenuAdd("Print", "Hóa đơn GTGT", "Inv", DevComponents.DotNetBar.eShortcut.CtrlH)

        '-- Init data
        Me.nudiData.Minimum = 0

        ' The invoice value shows whole numbers with no grouping separator and cannot go below
        ' zero.
        Me.nudInvValue.Minimum = 0
        Me.nudInvValue.DecimalPlaces = 0
        Me.nudInvValue.ThousandsSeparator = False

        Me.nudOrglRate.Minimum = 0
        ' The rate's precision follows _AP.DecRate.
        Me.nudOrglRate.DecimalPlaces = _AP.DecRate

        ' nudiData is unlocked only when _AP.IsDualBook is off; otherwise its LockedEdit keeps the
        ' setting it already had.
        If Not _AP.IsDualBook Then
            Me.nudiData.LockedEdit = False
        End If

        '-- Init configuration
        Dim _APConfig As New AP_clsConfig

        ' These visibility flags also gate the Ctrl+9 and Ctrl+B shortcuts in Me_KeyDown.
        Me.btnSO.Visible = _APConfig.IsVisible("SO")
        Me.btnSOID.Visible = _APConfig.IsVisible("SO")
        Me.btnDR.Visible = _APConfig.IsVisible("DR")


    End Sub

    ''' <summary>
    ''' Ctrl with a digit, from the top row or the numpad, picks tabs: 1–2 on SuperTabControl1, 3–6
    ''' on SuperTabControl2 and 7–8 on SuperTabControl3. Ctrl+9 and Ctrl+B press the SO buttons only
    ''' when those buttons are both enabled and visible.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Windows.Forms.Keys.D1, Windows.Forms.Keys.NumPad1
                    ' Tab 0 is refused while Status is above 1, the same rule the tab-change
                    ' handler enforces.
                    If Me.Status > 1 Then Exit Select
                    Me.SuperTabControl1.SelectedTabIndex = 0
                Case Windows.Forms.Keys.D2, Windows.Forms.Keys.NumPad2
                    Me.SuperTabControl1.SelectedTabIndex = 1
                Case Windows.Forms.Keys.D3, Windows.Forms.Keys.NumPad3
                    Me.SuperTabControl2.SelectedTabIndex = 0
                Case Windows.Forms.Keys.D4, Windows.Forms.Keys.NumPad4
                    Me.SuperTabControl2.SelectedTabIndex = 1
                Case Windows.Forms.Keys.D5, Windows.Forms.Keys.NumPad5
                    Me.SuperTabControl2.SelectedTabIndex = 2
                Case Windows.Forms.Keys.D6, Windows.Forms.Keys.NumPad6
                    Me.SuperTabControl2.SelectedTabIndex = 3
                Case Windows.Forms.Keys.D7, Windows.Forms.Keys.NumPad7
                    Me.SuperTabControl3.SelectedTabIndex = 0
                Case Windows.Forms.Keys.D8, Windows.Forms.Keys.NumPad8
                    Me.SuperTabControl3.SelectedTabIndex = 1

                Case Windows.Forms.Keys.D9, Windows.Forms.Keys.NumPad9
                    If Not Me.btnSO.Enabled OrElse Not Me.btnSO.Visible Then Exit Select
                    Me.btnSO_Click(Me.btnSO, New EventArgs())

                Case Windows.Forms.Keys.B
                    If Not Me.btnSOID.Enabled OrElse Not Me.btnSOID.Visible Then Exit Select
                    Me.btnSOID_Click(Me.btnSOID, New EventArgs)
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Keeps the user off tab 0 while Status is above 1, and reloads the detail whenever tab 1 is
    ''' shown outside that state.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        Dim _i As Integer

        If Me.Status > 1 AndAlso Me.SuperTabControl1.SelectedTabIndex = 0 Then
            _i = 1
        Else
            _i = 0
        End If
        ' _i is an Integer used as a Boolean; VB treats any nonzero value as True, so 1 forces the
        ' switch back.
        If _i Then
            ' Setting the index raises SelectedTabChanged again. That nested call finds index 1
            ' and exits at the Status check, so it does not loop.
            Me.SuperTabControl1.SelectedTabIndex = 1
        End If

        If Me.SuperTabControl1.SelectedTabIndex = 1 Then
            If Me.Status > 1 Then Exit Sub

            ' The detail is reloaded every time tab 1 is selected, even when the record has not
            ' changed.
            Me.LoadDetail(Me.lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Me.Status > 1 Then Exit Sub


        ' Runs on every record change outside Status above 1, whichever tab is showing.
        Me.LockEntry()

        ' On tab 0 the detail load is put off; SelectedTabChanged loads it when the user moves to
        ' tab 1.
        If Me.SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub

        '-- Load chitiet
        Me.LoadDetail(Me.lblMRowID.Text)

    End Sub

    ''' <summary>
    ''' Builds the status tab from _Entry, so it must run after Me_Load has created _Entry. Both
    ''' ItemClick and ExpandChange are sent to ButtonStatus_Click.
    ''' </summary>
    Private Sub ButtonStatus()

        Me.btnStatus = New JS_StatusButton
        Me.btnStatus.Entry = Me._Entry
        Me.btnStatus.SubItem()

        Me.SuperTabControl1.Tabs.Add(Me.btnStatus)

        AddHandler Me.btnStatus.ItemClick, AddressOf Me.ButtonStatus_Click
        AddHandler Me.btnStatus.ExpandChange, AddressOf Me.ButtonStatus_Click

    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is an Object, so .Tag is resolved by late binding at run time and converted to a
        ' String for the overload below.
        Me.ButtonStatus(sender.Tag)
    End Sub

    ''' <summary>
    ''' AP passes 2 and RL passes 1 to MultiApproval. CL/OP and LK/UL call _Entry.Update with
    ''' selector 2 or 3 and value 1 or 0, and copy a successful result into the current dgvList row.
    ''' AT and MSG open dialogs for the current entry, and any other code does nothing here.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                Me.MultiApproval(2)
            Case "RL"
                Me.MultiApproval(1)
            Case "CL"
                ' dgvList must have a current row when the update succeeds, because its Index is
                ' read right away.
                If Me._Entry.Update(2, 1) Then Me.dgvList("IsClosed", Me.dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If Me._Entry.Update(2, 0) Then Me.dgvList("IsClosed", Me.dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If Me._Entry.Update(3, 1) Then Me.dgvList("IsLocked", Me.dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If Me._Entry.Update(3, 0) Then Me.dgvList("IsLocked", Me.dgvList.CurrentRow.Index).Value = False
            Case "AT"
                Dim _JS As New JS_frmFileEmbedList
                With _JS
                    .MenuID = Me.MenuID
                    .MenuAllow = Me.MenuAllow
                    .EntryID = Me.lblMRowID.Text
                    .EntryName = Me.txtDocumentID.Text
                    .ShowDialog(Me)
                End With
                _JS = Nothing
            Case "MSG"
                ' Switching to tab 1 first loads the detail through the tab-change handler.
                Me.SuperTabControl1.SelectedTabIndex = 1
                Dim _JS As New UT_frmMessage
                With _JS
                    .MenuID = Me.MenuID
                    .MenuAllow = Me.MenuAllow
                    .MenuName = Me.Text
                    .EntryID = Me.lblMRowID.Text
                    .DocID = Me.txtDocumentID.Text
                    .Subject = Me.txtMemoVN.Text
                    .ShowDialog(Me)
                End With
                _JS = Nothing
        End Select

        ' Runs after every branch, so the edit and delete state reflects the new status, lock or
        ' approval.
        Me.LockEntry()

    End Sub

    ''' <summary>
    ''' When _Trans.iAppS is above 0, the approval log dialog handles the change and the iAppStatus
    ''' it returns is written into nudiApp. Otherwise _iApp is stored through _Entry.Update(1,
    ''' _iApp) and copied into nudiApp only if that call succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)

        If Me._Trans.iAppS > 0 Then
            Dim _JS As New AP_frmApprovedLog
            With _JS
                .TransID = Me.TransID
                .MRowID = Me.lblMRowID.Text
                .BranchID = Me.cmbBranchID.Text
                .DocumentID = Me.txtDocumentID.Text
                .iAppStatus = Me.nudiApp.Value
                ' The dialog receives the detail grid's BaseAmtAftVAT summary as the amount.
                .Amount = Me.dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()

                ' Read after the dialog closes, so whatever status the dialog ended with is
                ' written back.
                Me.nudiApp.Value = .iAppStatus
            End With
            _JS.Dispose()
        Else
            If Me._Entry.Update(1, _iApp) Then Me.nudiApp.Value = _iApp
        End If

    End Sub

    ''' <summary>
    ''' Reloads _Entry for the current MRowID using the form's Status and MenuAllow, pushes its
    ''' iStatus and iApp into the numeric controls, and takes CanDel and CanEdit as the starting
    ''' point. The rules below then override it in order.
    ''' </summary>
    Private Sub LockEntry()

        With Me._Entry

            .ActionStatus = Me.Status
            .MenuAllow = Me.MenuAllow
            .EntryLoad(Me.lblMRowID.Text)

            Me.nudiStatus.Value = .iStatus
            Me.nudiApp.Value = .iApp

            Me.JS_ActionBar1.DelEnable = .CanDel
            Me.JS_ActionBar1.EditEnable = .CanEdit

        End With

        'VatSign
        If Me.chkIsHadSV.Checked Then
            Me.JS_ActionBar1.DelEnable = False
            Me.JS_ActionBar1.EditEnable = False

        ElseIf Me.nudiStatus.Value > 0 Then
            Me.JS_ActionBar1.DelEnable = False
            Me.JS_ActionBar1.EditEnable = Me.CanEdit AndAlso Me.CanRL 'khóa/mở khóa

            Me.LockCell()
        End If

        ' Checked last, so it overrides every earlier result, including CanEdit AndAlso CanRL.
        If Me.chkIsBill.Checked Then Me.JS_ActionBar1.EditEnable = False 'đã lên HDDT 

    End Sub

    ''' <summary>
    ''' Applies only the IsHadSV rule and restores _Entry's CanDel and CanEdit when unchecked; the
    ''' iStatus and IsBill rules from LockEntry are not applied again here.
    ''' </summary>
    Private Sub chkIsHadSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsHadSV.CheckedChanged
        If Me.Status > 1 Then Exit Sub

        If Me.chkIsHadSV.Checked Then
            Me.JS_ActionBar1.DelEnable = False
            Me.JS_ActionBar1.EditEnable = False
        Else
            Me.JS_ActionBar1.DelEnable = Me._Entry.CanDel
            Me.JS_ActionBar1.EditEnable = Me._Entry.CanEdit
        End If
    End Sub

    ''' <summary>
    ''' Opens the advanced-find dialog keyed by MenuID. On OK, the grid's own SQLWhere and the
    ''' dialog's SQLWhere become the two Find arguments.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim _JS As New JS_frmAdvFind
        With _JS
            .SearchID = Me.MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        ' Forms shown with ShowDialog are not disposed on close, so the dialog is disposed here.
        _JS.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Same Find call as the advanced search, but with an empty second argument.
        Find(dgvList.SQLWhere, "")
    End Sub

End Class
