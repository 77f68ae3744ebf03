Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL
Imports Cyvotor.CZ.MenuCZ
Imports System.Data.SqlClient

' The return document is a purchase document with a returning profile (P.IsPT=1): it goes through the
' same FA_spNewAsset procedures as FA_frmNewAsset, whose code this follows.
Partial Public Class FA_frmReturnAsset
    Inherits JS_Form

#Region "Form"
    Private Sub GridDetail()
        ' Detail columns come from MenuID & "D". The combo columns below are filled once here.
        Dim cls As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ComboFA.JS_sFAAssetList(CType(dgvDetail.Columns("AssetID"), JS_GridColComboEx), "", True)
        ComboFA.JS_sFAStatusList(CType(dgvDetail.Columns("StatusID"), JS_GridColComboEx))
        ' Only VAT codes with IsOutput=0 are offered.
        ComboCF.JS_sCFVATList(dgvDetail.Columns("VATID"), "(IsOutput=0)", True)
        ' FAAcctID accepts accounts starting with 21 except those starting with 214, which are the
        ' only ones DepAcctID offers.
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("FAAcctID"), "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')", True, True)
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("DepAcctID"), "(AccountID LIKE '214%')", True, True)
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("ExpAcctID"), "(AccountID LIKE '6%')", True, True)
        ComboAP.JS_sAPDepartmentList(dgvDetail.Columns("DepartmentID"), "", False, True, True)
        ComboAP.JS_sAPUserList(dgvDetail.Columns("UserID"), "(IsGroup=0)", True)
    End Sub

    Private Sub Bind()
        ' Every binding follows the current row of bds, so moving bds.Position changes what all
        ' controls show. Because MRowID drives lblMRowID.Text, each move also fires
        ' lblMRowID_TextChanged.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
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
        ' NullValue and DataSourceNullValue turn DBNull into a default in the control and store
        ' that default back instead of null. iData and OrglRate use 1, other numbers 0, and check
        ' boxes False.
        nudiData.DataBindings.Add(New Binding("Value", bds, "iData", True) With {.NullValue = 1D, .DataSourceNullValue = 1D})
        nudiApp.DataBindings.Add(New Binding("Value", bds, "iApp", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        nudiStatus.DataBindings.Add(New Binding("Value", bds, "iStatus", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", bds, "OrglRate", True) With {.NullValue = 1D, .DataSourceNullValue = 1D})
        cmbDebtAcctID.DataBindings.Add(New Binding("Text", bds, "DebtAcctID", True))
        cmbVATAcctID.DataBindings.Add(New Binding("Text", bds, "VATAcctID", True))
        cmbVATImpAcctID.DataBindings.Add(New Binding("Text", bds, "VATImpAcctID", True))
        cmbTAXImpAcctID.DataBindings.Add(New Binding("Text", bds, "TAXImpAcctID", True))
        cmbExciseAcctID.DataBindings.Add(New Binding("Text", bds, "ExciseAcctID", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
        cmbDevNationID.DataBindings.Add(New Binding("Text", bds, "DevNationID", True))
        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevTruck.DataBindings.Add(New Binding("Text", bds, "DevTruck", True))
        txtDevDriver.DataBindings.Add(New Binding("Text", bds, "DevDriver", True))
        txtInvForm.DataBindings.Add(New Binding("Text", bds, "InvForm", True))
        txtInvCode.DataBindings.Add(New Binding("Text", bds, "InvCode", True))
        txtInvSeri.DataBindings.Add(New Binding("Text", bds, "InvSeri", True))
        nudInvValue.DataBindings.Add(New Binding("Value", bds, "InvValue", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        cldInvDate.DataBindings.Add(New Binding("Value", bds, "InvDate", True))
        txtInvName.DataBindings.Add(New Binding("Text", bds, "InvName", True))
        txtInvAddress.DataBindings.Add(New Binding("Text", bds, "InvAddress", True))
        txtTaxCode.DataBindings.Add(New Binding("Text", bds, "TaxCode", True))
        txtInvBuyer.DataBindings.Add(New Binding("Text", bds, "InvBuyer", True))
        txtInvRemarks.DataBindings.Add(New Binding("Text", bds, "InvRemarks", True))
        txtInvMode.DataBindings.Add(New Binding("Text", bds, "InvMode", True))
        chkIsImport.DataBindings.Add(New Binding("Checked", bds, "IsImport", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsHadVP.DataBindings.Add(New Binding("Checked", bds, "IsHadVP", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsNoneVAT.DataBindings.Add(New Binding("Checked", bds, "IsNoneVAT", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    Private Sub LockEdit()
        ' Status 1 means a record is shown and 0 means the list is empty. Values above 1 are the
        ' add and edit states used throughout this form.
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' On the first activation only, each tab is selected once, ending on the first tabs. Later
        ' activations only look for a drill-down request.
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
        OpenMRowID()
    End Sub

    Private Sub OpenMRowID()
        ' Acts only while browsing and only when MenuRun asks for a drill-down. IsThrilldown is
        ' reset first, so each request is served once.
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim strWhere As String = dgvList.SQLException
        ' Quotes are doubled: a RowID of O'K becomes O''K. With an empty SQLException the filter
        ' is " WHERE (G.MRowID='O''K')"; otherwise it is ANDed after that text.
        Dim strRowID As String = Replace(MenuRun.RowID, "'", "''")
        If strWhere.Equals("") Then
            strWhere = " WHERE (G.MRowID='" & strRowID & "')"
        Else
            strWhere = " WHERE " & strWhere & " AND (G.MRowID='" & strRowID & "')"
        End If
        Find(strWhere, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The transaction, entry and stamp helpers are created first because LockEntry,
        ' LoadDetail, BefSave and AutoID use them. The lists and both grids are set up before
        ' dgvList.Find runs the first search, and Bind comes after it.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbVenObjectID, 2, 2)
        DataLoad.JS_sObjectList(cmbInvObjectID, 2, 2)
        DataLoad.JS_sObjectList(cmbBuymanID, 2, 3)
        ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        ComboCF.JS_sCFNationList(cmbDevNationID, "", True)
        ComboCF.JS_sCFAccountList(cmbDebtAcctID, "(IsDebt=1)", True, True)
        ComboCF.JS_sCFAccountList(cmbVATAcctID, "(IsVAT=1)", True, True)
        ' The three tax-payable combos share the same AccountID prefix filter.
        ComboCF.JS_sCFAccountList(cmbTAXImpAcctID, "(AccountID LIKE '333%')", True, True)
        ComboCF.JS_sCFAccountList(cmbVATImpAcctID, "(AccountID LIKE '333%')", True, True)
        ComboCF.JS_sCFAccountList(cmbExciseAcctID, "(AccountID LIKE '333%')", True, True)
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
        ' Adds a Ctrl+G print entry tagged "GJ", which SubItemClick sends to Print.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        ButtonStatus()
        If _AP.IsDualBook = False Then nudiData.LockedEdit = False
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Only Ctrl combinations are handled. Ctrl+1 to the list tab is refused while adding or
        ' editing, as in SuperTabControl1_SelectedTabChanged. Ctrl+9 calls btnFAB only when it is
        ' enabled.
        If e.Control = False Then Exit Sub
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
            Case Keys.D9
                If btnFAB.Enabled Then btnFAB_Click(btnFAB, New EventArgs)
        End Select
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' The list tab can't stay selected while Status > 1; it bounces to the entry tab. Opening
        ' the entry tab while browsing reloads the detail of the shown MRowID.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' While browsing, each record move refreshes the entry-status buttons. Detail is queried
        ' only when the entry tab is visible, so moving through the list doesn't load details.
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
#End Region

#Region "Entry status"
    Private Sub ButtonStatus()
        ' The status button is added as an extra tab of SuperTabControl1. Item clicks and expand
        ' changes both go to ButtonStatus_Click, which dispatches on the sender's Tag.
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Each Tag maps to an _Entry.Update(kind, value) call, and the screen changes only when
        ' that update returned True. AP and RL set iApp to 2 or 1. CL/OP and LK/UL set IsClosed or
        ' IsLocked on the current list row. AT and MSG open attachments or messages for this
        ' MRowID. LockEntry always runs last to refresh the buttons.
        Select Case sender.Tag
            Case "AP"
                If _Entry.Update(1, 2) Then nudiApp.Value = 2
            Case "RL"
                If _Entry.Update(1, 1) Then nudiApp.Value = 1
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
                With New JS_frmFileEmbedList
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                With New UT_frmMessage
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

    Private Sub LockEntry()
        ' Loads the entry state of the shown MRowID with the current action status and rights. It
        ' copies iStatus and iApp into the bound controls and lets _Entry decide whether delete
        ' and edit are enabled.
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
        ' A return already invoiced (IsHadVP) can be neither edited nor deleted.
        If chkIsHadVP.Checked Then JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False
    End Sub

    Private Sub chkIsHadVP_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIsHadVP.CheckedChanged
        ' Rechecks the buttons when IsHadVP changes while browsing.
        If Status > 1 Then Exit Sub
        LockEntry()
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = MenuID
            ' The dialog's condition goes in as the second WHERE, next to the grid's own filter.
            If .ShowDialog(Me) = DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' A right-click on DocumentID or VenObjectID opens the menu run for that row: FA/FU for
        ' the document and DM/OBJ for the object. Both dates take the header date shown, and the
        ' row's MRowID is read from its bound DataRowView.
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim ColName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case ColName
            Case "DocumentID", "VenObjectID"
                Dim MI As New JS_MenuRun
                With MI
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)("MRowID").ToString()
                    .EntryID = dgvList.Item(ColName, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                    If ColName = "DocumentID" Then
                        .ModuleID = "FA" : .MenuID = "FU"
                    Else
                        .ModuleID = "DM" : .MenuID = "OBJ"
                    End If
                End With
                MenuAll.JS_MenuFR(MI)
        End Select
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' A JS_Session for BranchID is saved under RowID, and the find procedure receives that
        ' SessionID; if the save fails nothing is reloaded. The new table feeds bds, the action
        ' bar and the list, so all three move together. LockEdit then sets the status from the row
        ' count.
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("FA_spNewAsset_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"}, {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' Detail is reloaded only when the entry tab is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Replaces _dtD with the stored lines of _MRowID. Setting DataSource to Nothing first
        ' makes the grid rebind to the new table.
        _dtD = JS_fReturnDataTable("FA_spNewAssetDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        ' Keeps the stamp from load time. In edit mode BefSave compares it with a fresh StampGet.
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "Action bar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        ' A blank row is appended and bds is moved onto it through JS_fViewIndex, which maps the
        ' table row to its place in the view. The bound controls then edit that new row.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status changes before the new MRowID is set, so lblMRowID_TextChanged, which returns
        ' when Status > 1, doesn't reload the entry of the old row.
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today : cldDebtDate.Value = Today : cldInvDate.Value = Today
        nudInvValue.Value = 0
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        ' iApp starts at 1 when _Trans.IsApp is set, otherwise at 2.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsImport.Checked = False
        chkIsNoneVAT.Checked = False
        ' A lone profile is selected automatically.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        ' Loading details for the new ID resets the detail grid for the new document.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "GJ" : Print("GJ")
        End Select
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Button states are refreshed first. Delete is then disabled further when AP_fLockDebt
        ' returns True for this document.
        LockEntry()
        If AP_fLockDebt(lblMRowID.Text) Then JS_ActionBar1.DelEnable = False
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number is read before Del, since removing the row moves bds and the bound text box
        ' to another record.
        Dim _DocID As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub

    Private Function Del() As Boolean
        ' Deletes on the server first. Only on success is the row removed locally and
        ' AcceptChanges run, so _dt keeps no pending deletion.
        Dim _Par(0) As SqlParameter
        _Par(0) = New SqlParameter("@MRowID", lblMRowID.Text)
        Dim _Pos As Integer = bds.Position
        If Not JS_fExecuteNonQuery("FA_spNewAsset_Del", _Par, True) Then Return False
        bds.RemoveAt(_Pos) : _dt.AcceptChanges()
        LockEdit()
        ' If the last row was deleted, bds moves to the new last row: with 5 rows, deleting at 4
        ' leaves a count of 4 and position 3. Otherwise it stays at the same index, which now
        ' holds the next row. A delete at 0 with rows left keeps the position RemoveAt set.
        If _Pos = bds.Count Then
            bds.Position = _Pos - 1
        ElseIf _Pos > 0 Then
            bds.Position = _Pos
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        ' LockEntry decides EditEnable, and the edit stops here if it is off. Detail is reloaded
        ' so editing starts from the stored lines.
        LockEntry() : If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit
        LoadDetail(lblMRowID.Text)
        ' The document date stays editable only when AP_DateLocked.Check returns True for it.
        ' Otherwise it is disabled and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False : cmbBranchID.Focus()
        End If
    End Sub

    Private Function BefDetail() As Boolean
        ' Header checks run before lines can be added or saved. Because they are joined with Or,
        ' not OrElse, every JS_fErrorPro runs, so all missing fields are flagged at once. Any
        ' failure opens the first header tab.
        AP_Err.Clear()
        If JS_fErrorPro(nudOrglRate, Status, "") Or JS_fErrorPro(cmbOrglID, Status, "") Or _
           JS_fErrorPro(txtMemoVN, Status, "") Or JS_fErrorPro(cmbVenObjectID, Status, "") Or _
           JS_fErrorPro(cmbInvObjectID, Status, "") Or JS_fErrorPro(cmbProfileID, Status, "") Or _
           JS_fErrorPro(cmbBranchID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0 : Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        ' The result of ControlRequire is the final check.
        Return ControlRequire()
    End Function

    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        ' Invoice fields are required only when _AP.IsInvVAT is on, iData is above 0 and the
        ' document isn't marked no-VAT. Failures open the invoice tab.
        If _AP.IsInvVAT AndAlso nudiData.Value > 0 AndAlso Not chkIsNoneVAT.Checked Then
            If JS_fErrorPro(txtInvSeri, Status, "") Or JS_fErrorPro(nudInvValue, Status, "") Or _
               JS_fErrorPro(txtInvName, Status, "") Or JS_fErrorPro(txtTaxCode, Status, "") Then
                SuperTabControl2.SelectedTabIndex = 1 : Return False
            End If
        End If
        ' All five account combos are checked together, again with Or so each one is flagged.
        ' Failures open the accounts tab.
        If JS_fErrorPro(cmbDebtAcctID, Status, "") Or JS_fErrorPro(cmbVATAcctID, Status, "") Or _
           JS_fErrorPro(cmbTAXImpAcctID, Status, "") Or JS_fErrorPro(cmbVATImpAcctID, Status, "") Or _
           JS_fErrorPro(cmbExciseAcctID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 3 : Return False
        End If
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải chọn TSCĐ cần trả lại.", "Thông báo lỗi ...")
            Return False
        End If
        ' Empty invoice remarks take the name of the first asset line.
        If txtInvRemarks.Text = "" Then txtInvRemarks.Text = dgvDetail.Item("AssetName", 0).Value
        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            ' A different stamp means the document was saved elsewhere after this form loaded it.
            ' Saving would overwrite that change, so the save is refused.
            If _Stamp.StampGet() <> lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        ' A nonzero import-tax total marks the document as an import even if the box was clear.
        ' Nothing here clears the box.
        If dgvDetail.SummaryGet("ImpTaxBaseAmt") <> 0 Then chkIsImport.Checked = True
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh RowID becomes the session ID. SaveDetail writes the lines under it, and Save
        ' passes the same SessionID with the header, which links the two writes.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail(RowID) Then Exit Sub
        ' The number is generated or checked only after the lines are stored, and duplicates are
        ' tested on the final number.
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : txtDocumentID.Focus() : Exit Sub
        End If
        ' The status at the click decides whether the audit says Add (2) or Edit.
        Dim _StatusLc As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub

    Private Function Save() As Boolean
        ' Sends the whole header to FA_spNewAsset_Save in one transaction. A CommandTimeout of 0
        ' gives the command no time limit.
        Dim _Result As Boolean = False
        Dim _CMD As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Dim _Tran As SqlTransaction = Nothing
        Try
            _CNN.Open()
            _Tran = _CNN.BeginTransaction("A")
            With _CMD
                .Connection = _CNN : .CommandTimeout = 0 : .Transaction = _Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spNewAsset_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DebtDate", cldDebtDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbVenObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@BuymanID", cmbBuymanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)
                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@TAXImpAcctID", cmbTAXImpAcctID.Text)
                .Parameters.AddWithValue("@VATImpAcctID", cmbVATImpAcctID.Text)
                .Parameters.AddWithValue("@ExciseAcctID", cmbExciseAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                ' The invoice number text comes from the numeric invoice value through JS_fInvNo,
                ' and both are sent.
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(nudInvValue.Value))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@IsPT", 1)
                .Parameters.AddWithValue("@IsNoneVAT", chkIsNoneVAT.Checked)
                .Parameters.AddWithValue("@IsImport", chkIsImport.Checked)
                ' AutomaticText is the Tag that AutoID filled, or an empty string when none was
                ' set.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' iSave passes the current action status.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            _Tran.Commit()
            ' EndEdit runs only after the commit, so a failed save leaves the row in edit for
            ' another attempt.
            bds.EndEdit()
            _Result = True
        Catch ex As Exception
            ' The rollback is wrapped because _Tran is still Nothing when Open or BeginTransaction
            ' failed.
            Try : _Tran.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose() : _CMD.Dispose()
        End Try
        Return _Result
    End Function

    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        ' Writes each detail row that isn't deleted to FA_spNewAssetDetailTmp_Save under
        ' _SessionID. Deleted rows are left out, so they never reach that table.
        Dim _CMD As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Dim _Adp As New SqlDataAdapter
        Try
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For r As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(r).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so the adapter sends them too. SetAdded is
                ' allowed only on Unchanged rows, hence the check.
                If _dtD.Rows(r).RowState = DataRowState.Unchanged Then _dtD.Rows(r).SetAdded()
                ' iRow takes the row's index in _dtD, counting skipped deleted rows. With row 1
                ' deleted, the rows that remain get 0 and 2.
                _dtD.Rows(r)("iRow") = r
                _dtD.Rows(r).EndEdit()
            Next
            If _CNN.State <> ConnectionState.Open Then _CNN.Open()
            _Adp.InsertCommand = _CMD
            With _Adp.InsertCommand
                .Connection = _CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "FA_spNewAssetDetailTmp_Save"
                .Parameters.AddWithValue("@Selected", 1)
                ' Each parameter mapped to a source column is filled from that column of every row
                ' the adapter sends.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                For Each _Col As String In New String() {"AssetID", "CardID", "CardNo", "VATID", "FAAcctID", "DepAcctID", "ExpAcctID", "StatusID", "DepartmentID", "UserID"}
                    .Parameters.Add("@" & _Col, SqlDbType.VarChar, 50, _Col)
                Next
                For Each _Col As String In New String() {"InvQty", "InvUnit", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc", _
                        "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt", _
                        "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT"}
                    .Parameters.Add("@" & _Col, SqlDbType.Decimal, 20, _Col)
                Next
                .Parameters.Add("@FALife", SqlDbType.Int, 30, "FALife")
                .Parameters.Add("@UsedDate", SqlDbType.DateTime, 30, "UsedDate")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Added and modified rows both go through the same procedure.
            _Adp.UpdateCommand = _Adp.InsertCommand
            ' GetChanges returns Nothing when no row is added or modified, for example when every
            ' line is deleted. Update is then skipped and the call still returns True.
            Dim _Changes As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _Changes IsNot Nothing Then _Adp.Update(_Changes)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            _CNN.Close() : _CNN.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Drops unsaved header edits and removes rows that were added but not saved. Detail is
        ' then reloaded for whichever MRowID is now shown.
        _dt.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Setup and transaction settings are read again on each status change.
        _AP = New JS_APSetup()
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
            ' In add or edit mode, a document in the base currency gets rate 1 with the rate box
            ' disabled. Other currencies can edit the rate.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1 : nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If
        ' CloseButton enables the list and disables btnFAB, or the reverse.
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnFAB.Enabled = Not CloseButton
        ' btnID is enabled while browsing only with edit rights, always when adding, and never in
        ' other states.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        ' Automatic numbering, or Status 3, disables the number box.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    Private Sub Print(ByVal _PrintID As String)
        ' The documents to print are collected under a new SessionID. On the entry tab that is the
        ' shown one; on the list tab it is each row with a selected DocumentID cell. Selected
        ' cells in other columns add nothing.
        Dim dl As New AP_DocumentList
        dl.SessionID = JS_NewID()
        If SuperTabControl1.SelectedTabIndex = 1 Then
            dl.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For r As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(r).ColumnIndex).Name.Equals("DocumentID") Then dl.RowAdd(CStr(.Item("MRowID", .SelectedCells(r).RowIndex).Value))
                Next
            End With
        End If
        ' The list is saved before the print runs and deleted after JS_PrintCZ returns.
        dl.Save()
        Dim mr As New JS_MenuRun
        With mr
            .ModuleID = "FA"
            .MenuID = _PrintID
            .ReportID = TransID
            .SessionID = dl.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        JS_PrintCZ(mr)
        dl.Del()
    End Sub
#End Region

#Region "Document ID"
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnID.Click
        ' While browsing, it opens the number-change dialog seeded with the current number and
        ' takes the new one on OK. In any other status it regenerates the number through AutoID.
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    Private Function AutoID() As Boolean
        ' Without automatic numbering, the typed number only has to pass JS_fErrorPro. Status 3
        ' keeps the current number.
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        If Status = 3 Then Return True
        If JS_fErrorPro(cmbVenObjectID, Status, "") Then Return False
        ' JS_Automatic builds the number from branch, iData, transaction, vendor and date, so a
        ' vendor is required first. The AutomaticText goes to the Tag for Save.
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .TransID = TransID
            .ObjectID = cmbVenObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        ' On failure both the number and the Tag are cleared, and the False result stops the save.
        txtDocumentID.Text = "" : txtDocumentID.Tag = ""
        Return False
    End Function
#End Region

#Region "Amounts"
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Derives the unit price from the foreign amount: 1000 over a quantity of 4 gives 250.
            ' A quantity of 0 gives a unit price of 0 instead of a division by zero.
            If .Item("InvQty", _iRow).Value <> 0 Then
                .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
            Else
                .Item("InvUnit", _iRow).Value = 0
            End If
        End With
    End Sub

    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' Starts the calculation chain. A quantity or unit edit recomputes the foreign amount (4 ×
        ' 250 = 1000), and an amount edit recomputes the unit. Either way the local amount is then
        ' converted at the current rate, and DiscCalc continues.
        With dgvDetail
            Select Case _ColName
                Case "InvQty", "InvUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                Case "OrglAmtBefDisc"
                    UnitCalc(_ColName, _iRow)
            End Select
            ' CDec turns the Object cell value into Decimal before the conversion.
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, CDec(.Item("OrglAmtBefDisc", _iRow).Value), nudOrglRate.Value)
        End With
        DiscCalc("DiscPercent", _iRow)
    End Sub

    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' A percent edit sets the discount amount, and an amount edit sets the percent. The local
        ' discount is then always converted from the foreign one, and ExciseCalc continues the
        ' chain.
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    ' The foreign discount is rounded to _AP.DecOrgl places: 1000 at 10% gives
                    ' 100.
                    .Item("OrglAmtDisc", _iRow).Value = Math.Round(CDec(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    ' With no foreign amount the percent is set to 0 rather than divided by zero.
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, CDec(.Item("OrglAmtDisc", _iRow).Value), nudOrglRate.Value)
        End With
        ExciseCalc("ExcisePercent", _iRow)
    End Sub
#End Region
End Class
