' Sets up and drives the list-and-detail screen for fixed-asset purchase documents. It fills combo
' sources, configures the detail grid, binds the header controls to the shared binding source bds,
' and searches documents through a stored procedure. Me_Load creates the transaction, entry and
' stamp helpers, loads the combos and grids, binds the controls and adds the status button. Find
' then refills _dt and bds, which feed both dgvList and the bound header controls. A change in the
' bound lblMRowID text leads to LockEntry and LoadDetail. While Status is above 1, most handlers
' skip reloads and keep SuperTabControl1 off its first tab.
Partial Class FA_frmNewAsset
    Inherits Libs.JS_Form

    Private Sub GridDetail()
        ' The column helper is built from MenuID plus "D" and dgvDetail before any detail column
        ' is looked up by name below.
        Dim cls As New Libs.JS_GridCol(MenuID & "D", dgvDetail)

        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        ' Each named column is cast to JS_GridColComboEx and then filled by a list loader, so the
        ' cast fails at run time if a column with that name has another type.
        Dim AssetID As Libs.JS_GridColComboEx = dgvDetail.Columns("AssetID")
        FA.ComboFA.JS_sFAAssetList(AssetID, "", True)

        Dim StatusID As Libs.JS_GridColComboEx = dgvDetail.Columns("StatusID")
        FA.ComboFA.JS_sFAStatusList(StatusID)

        Dim VATID As Libs.JS_GridColComboEx = dgvDetail.Columns("VATID")
        ' The filter text limits the VAT choices to rows whose IsOutput is 0.
        Libs.ComboCF.JS_sCFVATList(VATID, "(IsOutput=0)", True)

        Dim FAAcctID As Libs.JS_GridColComboEx = dgvDetail.Columns("FAAcctID")
        ' The three account columns are split by account prefix. FAAcctID takes accounts starting
        ' with 21 but not 214, so 2111 qualifies and 2141 does not. DepAcctID takes only the 214
        ' prefix, and ExpAcctID only accounts starting with 6.
        Libs.ComboCF.JS_sCFAccountList(FAAcctID, "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')", True, True)

        Dim DepAcctID As Libs.JS_GridColComboEx = dgvDetail.Columns("DepAcctID")
        Libs.ComboCF.JS_sCFAccountList(DepAcctID, "(AccountID LIKE '214%')", True, True)

        Dim ExpAcctID As Libs.JS_GridColComboEx = dgvDetail.Columns("ExpAcctID")
        Libs.ComboCF.JS_sCFAccountList(ExpAcctID, "(AccountID LIKE '6%')", True, True)

        Dim DepartmentID As Libs.JS_GridColComboEx = dgvDetail.Columns("DepartmentID")
        Libs.ComboAP.JS_sAPDepartmentList(DepartmentID, "", False, True, True)

        Dim UserID As Libs.JS_GridColComboEx = dgvDetail.Columns("UserID")
        ' Only rows with IsGroup equal to 0 are offered as users.
        Libs.ComboAP.JS_sAPUserList(UserID, "(IsGroup=0)", True)

    End Sub

    Private Sub Bind()

        ' Every binding targets the same bds with formatting enabled, so all header controls
        ' follow bds.Current. The label's TextChanged fires whenever the current row changes, and
        ' that drives LockEntry and LoadDetail.
        lblMRowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "MRowID", True))
        lblStampID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "DocumentDate", True))
        cldDebtDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "DebtDate", True))
        txtMemoVN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "MemoEG", True))
        ' Combos are bound through Text rather than SelectedValue, so the column value is written
        ' to and read from the combo's text.
        cmbProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "BranchID", True))

        cmbVenObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ObjectID", True))
        cmbInvObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvObjectID", True))
        cmbBuymanID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "BuymanID", True))
        cmbPaymentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "PaymentID", True))
        cmbContractID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ContractID", True))

        cmbiData.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "iData", True))
        cmbiApp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "iApp", True))
        ' LockEntry later sets cmbiStatus and cmbiApp through SelectedValue from _Entry, so their
        ' displayed state can differ from the row value until it runs.
        cmbiStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "iStatus", True))
        cmbOrglID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "OrglRate", True))
        cmbDebtAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "VATAcctID", True))
        cmbVATImpAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "VATImpAcctID", True))
        cmbTAXImpAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "TAXImpAcctID", True))
        cmbExciseAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ExciseAcctID", True))

        cmbJobID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "JobID", True))
        cmbACode1ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode5ID", True))

        cmbDevNationID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevNationID", True))
        txtDevAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevName", True))
        txtDevReceiver.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevShipper", True))
        txtDevTruck.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevTruck", True))
        txtDevDriver.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevDriver", True))

        txtInvForm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvSeri", True))
        nudInvValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "InvValue", True))
        cldInvDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "InvDate", True))
        txtInvName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvName", True))
        txtInvAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvAddress", True))
        txtTaxCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "TaxCode", True))
        txtInvBuyer.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvBuyer", True))
        txtInvRemarks.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvRemarks", True))
        txtInvMode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvMode", True))

        ' A change of IsHadVP on the current row raises chkIsHadVP.CheckedChanged, which reruns
        ' LockEntry to update the edit and delete buttons.
        chkIsImport.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsImport", True))
        chkIsHadVP.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsHadVP", True))
        chkIsLocked.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsLocked", True))
        chkIsNoneVAT.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsNoneVAT", True))

    End Sub

    Private Sub LockEdit()
        ' The action bar status is 1 while bds holds rows and 0 when it is empty, for example
        ' after a Find that returns nothing.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub


    Private Sub Me_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation only, every tab of SuperTabControl2 from 3 down to 0 and tab 1
        ' of SuperTabControl1 are selected once before the form returns to tab 0. _ControlCreated
        ' keeps this from repeating on later activations.
        If _ControlCreated = False Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 3
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' This runs on every activation but acts only when a drill-down was requested.
        OpenMRowID()
    End Sub

    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        ' The drill-down flag is cleared before searching, so one request opens the record only
        ' once.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        ' The list's existing restriction is kept and the MRowID condition is ANDed onto it. For
        ' example, with SQLException "(G.X=1)" and RowID AB'1, the result is " WHERE (G.X=1) AND
        ' (G.MRowID='AB''1')". With an empty restriction, only the MRowID clause is used.
        Dim strWhere As String = dgvList.SQLException
        Dim strRowID As String = Replace(MenuRun.RowID, "'", "''")
        If strWhere.Equals("") Then
            strWhere = " WHERE (G.MRowID='" & strRowID & "')"
        Else
            strWhere = " WHERE " & strWhere & " AND (G.MRowID='" & strRowID & "')"
        End If
        Me.Find(strWhere, "")
        ' After the search, the form switches to tab 1 so the found record is shown in detail.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The helpers are created from TransID first, because ButtonStatus hands _Entry to the
        ' status button and LockEntry relies on it.
        _Trans = New Libs.JS_Trans(TransID)
        _Entry = New Libs.JS_Entry(TransID)
        _Stamp = New Libs.JS_Stamp(TransID)

        Libs.ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        Libs.ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        Libs.ComboAP.JS_sAPSystemList(cmbiData, "iData", "")
        Libs.ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        Libs.ComboAP.JS_sAPSystemList(cmbiStatus, "iGJStatus", "")
        Libs.ComboCF.JS_sCFForgList(cmbOrglID, "")

        Libs.DataLoad.JS_sObjectList(cmbVenObjectID, 2, 2)
        Libs.DataLoad.JS_sObjectList(cmbInvObjectID, 2, 2)
        Libs.DataLoad.JS_sObjectList(cmbBuymanID, 2, 3)
        Libs.ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        Libs.ComboCF.JS_sCFNationList(cmbDevNationID, "", True)

        Libs.ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        Libs.ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)
        ' The import tax, import VAT and excise accounts are all limited to the 333 prefix.
        Libs.ComboCF.JS_sCFAccountList(cmbTAXImpAcctID, "(AccountID LIKE '333%')", True, True)
        Libs.ComboCF.JS_sCFAccountList(cmbVATImpAcctID, "(AccountID LIKE '333%')", True, True)
        Libs.ComboCF.JS_sCFAccountList(cmbExciseAcctID, "(AccountID LIKE '333%')", True, True)

        Libs.ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        Libs.ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        Libs.ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        Libs.ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        Libs.ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        Libs.ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        Libs.ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)

        ' The grids are configured before dgvList.Find and Bind. Bind must run only once per form,
        ' because adding a second binding for the same control property throws.
        Grid()
        GridDetail()

        dgvList.Find()
        Bind()

        ' Adds a print sub-item with key "GJ" and the Ctrl+G shortcut.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)

        ButtonStatus()

        ' cmbiData is unlocked only when dual books are off; otherwise its LockedEdit setting is
        ' left untouched here.
        If _AP.IsDualBook = False Then
            cmbiData.LockedEdit = False
        End If

    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+1 to Ctrl+5 switch tabs. Ctrl+1 is ignored while Status is above 1, matching the
        ' redirect in SuperTabControl1_SelectedTabChanged.
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D1
                    If Status > 1 Then Exit Select
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2
                    SuperTabControl1.SelectedTabIndex = 1

                Case Keys.D3
                    SuperTabControl2.SelectedTabIndex = 0
                Case Keys.D4
                    SuperTabControl2.SelectedTabIndex = 1
                Case Keys.D5
                    SuperTabControl2.SelectedTabIndex = 2

            End Select
        End If

    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' Selecting tab 0 while Status is above 1 is undone by selecting tab 1. That raises this
        ' event again, and that pass exits before LoadDetail.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If

        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub


    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' Entry rights are refreshed on every record change. The detail load is skipped on tab 0
        ' and happens later, when tab 1 is selected.
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then
            Exit Sub
        End If
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub ButtonStatus()
        ' The status button gets _Entry, builds its items through SubItem, and is added as a tab
        ' of SuperTabControl1.
        btnStatus = New Libs.JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()

        SuperTabControl1.Tabs.Add(btnStatus)

        ' ItemClick and ExpandChange share one handler. A sender whose Tag matches no case only
        ' reaches LockEntry.
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender.Tag is read late-bound, since sender is typed as Object.
        Select Case sender.Tag
            Case "AP"
                ' The local state changes only when Update returns True. The first argument 1
                ' pairs with cmbiApp, 2 with the IsClosed cell and 3 with the IsLocked cell. The
                ' second argument is the value shown, for example Update(2, 1) sets IsClosed to
                ' True.
                If _Entry.Update(1, 2) Then
                    cmbiApp.SelectedValue = 2
                End If
            Case "RL"
                If _Entry.Update(1, 1) Then
                    cmbiApp.SelectedValue = 1
                End If
            Case "CL"
                If _Entry.Update(2, 1) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
                End If
            Case "OP"
                If _Entry.Update(2, 0) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
                End If
            Case "LK"
                If _Entry.Update(3, 1) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
                End If
            Case "UL"
                If _Entry.Update(3, 0) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
                End If
            Case "AT"
                ' The form moves to tab 1 before opening the dialog, which is keyed by the current
                ' MRowID and document number.
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New ALL.JS_frmFileEmbedList
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
                ' A form shown with ShowDialog is not disposed on close, so it is disposed
                ' explicitly.
                frm.Dispose()
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frmSub2 As New ALL.UT_frmMessage
                With frmSub2
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
                frmSub2.Dispose()
        End Select

        ' Every action ends by reloading entry rights, so the combos and action bar buttons match
        ' what _Entry now reports.
        LockEntry()
    End Sub

    Private Sub LockEntry()
        With _Entry
            ' Status and rights are pushed into _Entry before EntryLoad, so CanDel and CanEdit are
            ' computed for the current MRowID and state.
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)

            cmbiStatus.SelectedValue = .iStatus
            cmbiApp.SelectedValue = .iApp

            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
        ' IsHadVP overrides the entry rights. If CanEdit is True but the box is checked,
        ' EditEnable still ends up False.
        If chkIsHadVP.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub

    Private Sub chkIsHadVP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsHadVP.CheckedChanged
        ' Skipped while Status is above 1, where the bound value changes without a new rights
        ' check.
        If Status > 1 Then Exit Sub
        LockEntry()
    End Sub

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New ALL.JS_frmAdvFind
        With frm
            .SearchID = MenuID
            Dim r As System.Windows.Forms.DialogResult = .ShowDialog(Me)
            If r = Windows.Forms.DialogResult.OK Then
                ' The grid's own filter becomes Where1 and the dialog's condition becomes Where2;
                ' cancelling the dialog runs no search.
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
        ' Header cells have negative indexes and are ignored, and only a right click opens the
        ' jump menu.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub

        Dim ColName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case ColName
            Case "DocumentID", "VenObjectID"
                Dim cls As New Libs.JS_MenuRun
                With cls
                    ' RowID and EntryID both come from the clicked row.
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)("MRowID").ToString()
                    ' EntryID is the clicked cell's value, and both dates take the current
                    ' document date.
                    .EntryID = dgvList.Item(ColName, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition

                    ' The clicked column decides the target: the document number opens module FA,
                    ' menu FN, and the vendor opens module DM, menu OBJ.
                    Select Case ColName
                        Case "DocumentID"
                            .ModuleID = "FA"
                            .MenuID = "FN"
                        Case "VenObjectID"
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                    End Select

                End With
                ALL.MenuAll.JS_MenuFR(cls)
        End Select

    End Sub


#Region "Find"

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' Clearing the label first raises its TextChanged with an empty id. If Save12 then fails,
        ' the search stops with the label already cleared.
        lblMRowID.Text = ""
        With New Libs.JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With

        ' Names and values are matched by position, so both arrays must keep the same order.
        Dim Parameters() As String = New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim ParameterValues() As Object = New Object() {RowID, _Where1, _Where2, Libs.Common.JS_OutputName}
        _dt = Libs.Data.JS_fReturnDataTable("FA_spNewAsset_Find", Parameters, ParameterValues, True)

        ' dgvList, the action bar and the header bindings all share bds, so selecting a list row
        ' moves the header controls to that row.
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds

        ' LockEdit runs after the new data source is set, so it sees the new row count.
        LockEdit()

    End Sub

#End Region

End Class
