' Drives the selling-order form. On load it fills the lookup combos, configures the detail grid,
' binds the header controls to `bds` and adds a status button. After that, a change of the current
' record (through `lblMRowID`) or a move to tab 1 reloads the detail lines and recalculates edit
' and delete rights through `LockEntry`. While `Status` is above 1, the list tab and detail
' reloads are blocked. Each activation also checks `MenuRun` for a drill-down request; if one is
' pending, it filters the list to that document and opens it.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

'''<summary>
'''Selling order (*)
'''</summary> 
Partial Public Class SI_frmSellingOrder
    Inherits JS_Form

#Region "1. STARTUP"

#Region "GridDetail"

    ''' <summary>
    ''' Builds the editable detail grid. It fills the lookup columns, then makes the price and
    ''' discount columns read-only when the transaction settings lock them. It is called from
    ''' `Me_Load` after `Grid()`, so the columns it looks up by name must already exist.
    ''' </summary>
    Private Sub GridDetail()

        'Điều chỉnh cho grid nhập lên full control
        dgvDetail.Dock = DockStyle.Fill
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True

            'OK (thường là 1)
            .EnterMode = 1

            'Tạo thanh chức năng cho Grid
            .CreatePanel()
        End With

        'Thanh tác vụ cho Grid
        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"

        'Các control trên grid - 1. Danh sách chon
        Dim _Item As JS_GridColComboEx = dgvDetail.Columns.Item("ItemID")
        DataLoad.JS_sItemList(_Item, 2)

        Dim colExtend As JS_GridColComboEx

        colExtend = dgvDetail.Columns.Item("ColorID")
        ComboCF.JS_sCFColorList(colExtend, , True)

        colExtend = dgvDetail.Columns.Item("StoreID")
        ComboCF.JS_sCFStoreList(colExtend, "(iStore IN (0,5,6,7,9))", , True, True)

        colExtend = dgvDetail.Columns.Item("VATID")
        ' Only VAT codes with `IsOutput=1` are offered, so a line can only pick an output VAT
        ' code.
        ComboCF.JS_sCFVATList(colExtend, "(IsOutput=1)", True)

        colExtend = dgvDetail.Columns.Item("ComboID")
        ComboCF.JS_sCFComboList(colExtend)

        colExtend = dgvDetail.Columns.Item("PackID")
        ComboCF.JS_sCFPackList(colExtend)

        '''Transaction 3-2013 Fix UnitPrice, UnitDisc
        If (_SI.IsPriceMatrixSO AndAlso _SI.IsLockedPrice) AndAlso Not (Common.JS_IsAdmin OrElse CanAP) Then
            ' Price columns are locked only when `IsPriceMatrixSO` and `IsLockedPrice` are both
            ' true and the user is neither admin nor `CanAP`. For example, with both flags true
            ' and a plain user, `InvUnit`, `VolUnit`, `OrglAmtBefDisc` and `BaseAmtBefDisc` become
            ' read-only. Each locked column's header `Tag` is also set to "T".
            With dgvDetail
                .Columns("InvUnit").ReadOnly = True
                .Columns("InvUnit").HeaderCell.Tag = "T"
                .Columns("VolUnit").ReadOnly = True
                .Columns("VolUnit").HeaderCell.Tag = "T"
                .Columns("OrglAmtBefDisc").ReadOnly = True
                .Columns("OrglAmtBefDisc").HeaderCell.Tag = "T"
                .Columns("BaseAmtBefDisc").ReadOnly = True
                .Columns("BaseAmtBefDisc").HeaderCell.Tag = "T"
            End With
        End If

        ' Same rule for the discount columns, using `IsDiscMatrixSO` and `IsLockedDisc`. Either
        ' lock can apply without the other.
        If (_SI.IsDiscMatrixSO AndAlso _SI.IsLockedDisc) AndAlso Not (Common.JS_IsAdmin OrElse CanAP) Then
            With dgvDetail
                .Columns("DiscPercent").ReadOnly = True
                .Columns("DiscPercent").HeaderCell.Tag = "T"
                .Columns("OrglAmtDisc").ReadOnly = True
                .Columns("OrglAmtDisc").HeaderCell.Tag = "T"
                .Columns("BaseAmtDisc").ReadOnly = True
                .Columns("BaseAmtDisc").HeaderCell.Tag = "T"
            End With
        End If

    End Sub

#End Region

#Region "Binding Data"

    ''' <summary>
    ''' Binds every header control to the current row of `bds`, so moving the binding source
    ''' repaints the whole header. It must run only once: a second `DataBindings.Add` for the same
    ''' control property throws an `ArgumentException`.
    ''' </summary>
    Private Sub Bind()

        lblSQID.DataBindings.Add("Text", bds, "SQID", True)
        lblSOID.DataBindings.Add("Text", bds, "SOID", True)
        ' This binding is what raises `lblMRowID_TextChanged` whenever the current record changes,
        ' and that handler drives `LockEntry` and the detail reload.
        lblMRowID.DataBindings.Add("Text", bds, "MRowID", True)
        lblStampID.DataBindings.Add("Text", bds, "StampID", True)
        '''Entry
        txtDocumentID.DataBindings.Add("Text", bds, "DocumentID", True)
        cldDocumentDate.DataBindings.Add("Value", bds, "DocumentDate", True)
        txtMemoVN.DataBindings.Add("Text", bds, "MemoVN", True)
        txtMemoEG.DataBindings.Add("Text", bds, "MemoEG", True)
        cmbProfileID.DataBindings.Add("Text", bds, "ProfileID", True)
        cmbBranchID.DataBindings.Add("Text", bds, "BranchID", True)
        cmbCusObjectID.DataBindings.Add("Text", bds, "CusObjectID", True)
        cmbInvObjectID.DataBindings.Add("Text", bds, "InvObjectID", True)
        cmbSalesmanID.DataBindings.Add("Text", bds, "SalesmanID", True)
        cmbExecutorID.DataBindings.Add("Text", bds, "ExecutorID", True)
        cmbPaymentID.DataBindings.Add("Text", bds, "PaymentID", True)
        cmbContractID.DataBindings.Add("Text", bds, "ContractID", True)
        '''OldEntry
        nudiSOType.DataBindings.Add("Text", bds, "iSOType", True)
        nudiApp.DataBindings.Add("Text", bds, "iApp", True)
        nudiStatus.DataBindings.Add("Text", bds, "iStatus", True)
        cmbOrglID.DataBindings.Add("Text", bds, "OrglID", True)
        nudOrglRate.DataBindings.Add("Value", bds, "OrglRate", True)
        chkIsParentSO.DataBindings.Add("Checked", bds, "IsParentSO", True)
        chkIsCZ.DataBindings.Add("Checked", bds, "IsCZ", True)

        '''Development
        cmbDevNationID.DataBindings.Add("Text", bds, "DevNationID", True)
        cldDevPODate.DataBindings.Add("Value", bds, "DevPODate", True)
        cldDevCountDate.DataBindings.Add("Value", bds, "DevCountDate", True)
        txtDevAddress.DataBindings.Add("Text", bds, "DevAddress", True)
        txtDevName.DataBindings.Add("Text", bds, "DevName", True)
        txtDevPayment.DataBindings.Add("Text", bds, "DevPayment", True)
        txtDevPONumber.DataBindings.Add("Text", bds, "DevPONumber", True)
        txtDevReceiver.DataBindings.Add("Text", bds, "DevReceiver", True)
        txtDevShipper.DataBindings.Add("Text", bds, "DevShipper", True)
        txtDevNotify.DataBindings.Add("Text", bds, "DevNotify", True)
        txtDevPort1.DataBindings.Add("Text", bds, "DevPort1", True)
        txtDevPort2.DataBindings.Add("Text", bds, "DevPort2", True)

        chkIsBorrow.DataBindings.Add("Checked", bds, "IsBorrow", True)
        cmbBorrowID.DataBindings.Add("Text", bds, "BorrowID", True)
        nudBorrowAmt.DataBindings.Add("Value", bds, "BorrowAmt", True)
        cldBorrowDate.DataBindings.Add("Value", bds, "BorrowDate", True)
        cldBorrowDue.DataBindings.Add("Value", bds, "BorrowDue", True)
        txtBorrowNotes.DataBindings.Add("Text", bds, "BorrowNotes", True)
        txtRemarks.DataBindings.Add("Text", bds, "Remarks", True)

    End Sub

#End Region

#Region "Security when load data"

    ''' <summary>
    ''' Sets the action bar to 1 when the binding source has at least one row and to 0 when it is
    ''' empty.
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
    ''' `Activated` fires every time the form regains focus. The tab cycling is guarded by
    ''' `_ControlCreated`, so it runs only on the first activation. It visits each tab once
    ''' (`SuperTabControl2` goes 2, 1, 0), then leaves every tab control on index 0. `OpenMRowID`
    ''' runs on every activation.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If Not _ControlCreated Then
            SuperTabControl1.SelectedTabIndex = 1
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
    ''' Handles a drill-down from another form. It acts only when `Status` is 1 or less and
    ''' `MenuRun` has `IsThrilldown` set. The flag is cleared before searching so later activations
    ''' do not repeat it. The list's `SQLException` filter is combined with a document condition,
    ''' and single quotes are doubled. For example, an empty exception filter and `EntryID` "A'1"
    ''' give " WHERE (S.DocumentID='A''1')".
    ''' </summary>
    Private Sub OpenMRowID()
        ''' 1 Tu 1 form khac Thrilldown
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub

        MenuRun.IsThrilldown = False
        dgvList.FindClear()

        Dim _Where As String = dgvList.SQLException
        ' An empty `RowID` means the caller sent only a document number, so the filter uses
        ' `DocumentID`; otherwise it uses `MRowID`.
        If MenuRun.RowID.Equals("") Then
            If _Where.Equals("") Then _Where = " WHERE (S.DocumentID='" & Replace(MenuRun.EntryID, "'", "''") & "')" Else _Where = " WHERE " & _Where & " AND (S.DocumentID='" & Replace(MenuRun.EntryID, "'", "''") & "')"
        Else
            If _Where.Equals("") Then _Where = " WHERE (S.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')" Else _Where = " WHERE " & _Where & " AND (S.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        ' `Find` takes the combined WHERE clause and an empty second filter. Switching to tab 1
        ' afterwards makes `SuperTabControl1_SelectedTabChanged` load the details of the found
        ' row.
        Find(_Where, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub
    ''' <summary>
    ''' The order matters. The `Trans`, `Entry` and `Stamp` objects are built from `TransID` before
    ''' anything uses them. The grids are configured before `dgvList.Find` fills the list.
    ''' `ButtonStatus` comes after `_Entry` exists, because it hands `_Entry` to the status button.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        TransID = "SO"

        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        ComboCF.JS_sCFForgList(cmbOrglID)
        DataLoad.JS_sObjectList(cmbCusObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbInvObjectID, 2, 1)
        DataLoad.JS_sObjectList(cmbSalesmanID, 0, 3)

        ComboCF.JS_sCFPaymentList(cmbPaymentID, , True)
        ComboCF.JS_sCFNationList(cmbDevNationID, , True)
        ComboCF.JS_sCFBankList(cmbBorrowID, , True)

        Grid()
        GridDetail()

        ' The list is searched before `Bind`, so the header bindings attach to a source that
        ' already holds the loaded rows.
        dgvList.Find()
        Bind()

        ButtonStatus()

        MenuAdd()

        ':::1. Print by format
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", 131155)
        JS_ActionBar1.SubMenuAdd("Print", "Thiết lập gửi mail", "Email", 131149)


        ':::Check Account Permission
        nudiSOType.Minimum = 0

        ':::Check Module Permission
        Dim ModulePermission As New AP_clsConfig
        ' Both quotation buttons follow the "SQ" module setting. The borrow group shows only when
        ' `_AP.CZID` equals "CPC".
        btnSQ.Visible = ModulePermission.IsVisible("SQ")
        btnSQID.Visible = ModulePermission.IsVisible("SQ")
        grbBorrow.Visible = _AP.CZID.Equals("CPC")
    End Sub

#End Region

#End Region

#Region "2. ACTION"

#Region "Events"

#Region "Key + Mouse"

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+1 to Ctrl+9 switch tabs or trigger buttons. Disabled or hidden buttons are ignored, and
        ' Ctrl+1 does nothing while editing.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    '''Code
                    If Not Status > 1 Then SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    SuperTabControl2.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    SuperTabControl2.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    SuperTabControl2.SelectedTabIndex = 2
                Case Keys.D6, Keys.NumPad6
                    '''Source Document
                    If Not btnSQ.Enabled OrElse Not btnSQ.Visible Then Exit Sub
                    btnSQ_Click(btnSQ, New System.EventArgs())
                Case Keys.D7, Keys.NumPad7
                    If Not btnSQID.Enabled OrElse Not btnSQID.Visible Then Exit Sub
                    btnSQID_Click(btnSQID, New System.EventArgs())
                Case Keys.D8, Keys.NumPad8
                    If Not btnSOID.Enabled Then Exit Sub
                    btnSOID_Click(btnSQID, New System.EventArgs())
                Case Keys.D9, Keys.NumPad9
                    If Not btnExcel.Enabled Then Exit Sub
                    ':: print list
            End Select
        End If

    End Sub

#End Region

#End Region

#End Region

#Region "3. EVENTS"

    ''' <summary>
    ''' While `Status` is above 1, any attempt to select the list tab (index 0) is pushed back to
    ''' tab 1. Reaching tab 1 outside that mode loads the detail lines for the `MRowID` shown in the
    ''' header.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If ((Status > 1) AndAlso (SuperTabControl1.SelectedTabIndex = 0)) Then

            SuperTabControl1.SelectedTabIndex = 1
        End If
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub

            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs on each record change outside edit mode (`Status` above 1 returns early). Permissions
    ''' are always refreshed, but details load only when the list tab is not showing, so browsing
    ''' the list does not fetch detail lines; they load later when tab 1 is opened.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub

        LockEntry()

        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

#End Region

#Region "4. METHOD"

    ''' <summary>
    ''' Creates the status button, gives it `_Entry` and adds it as a tab. Item clicks and expand
    ''' changes both go to one handler, which dispatches on the clicked item's `Tag`.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)

        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' `sender.Tag` is read late-bound and passed to the string overload as the action code.
        ButtonStatus(sender.Tag)
    End Sub

    ''' <summary>
    ''' Dispatches a status code. In the shown calls, the first argument of `_Entry.Update` picks
    ''' the field: 1 is approval, 2 is closed and 3 is locked. The list grid cell changes only when
    ''' `Update` returns True, so the list mirrors what was saved. `LockEntry` runs after every
    ''' code, whether or not an update succeeded.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            ' "AP" passes 2 and "RL" passes 1 as the approval value to `MultiApproval`.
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
            ' Attachments and messages first switch to tab 1, which loads the details, then open a
            ' modal dialog keyed by `MRowID` and the document number.
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim AttachFile As New ALL.JS_frmFileEmbedList
                With AttachFile
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim Message As New ALL.UT_frmMessage
                With Message
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .MenuName = Me.Text()
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text : .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' When `_Trans.iAppS` is above 0, approval goes through the approval log dialog. It receives
    ''' the detail grid's `BaseAmtAftVAT` total, and its `iAppStatus` is copied back after it
    ''' closes. Otherwise the value is written directly: for example, "RL" calls `Update(1, 1)` and
    ''' sets `nudiApp` to 1 only on success.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim Approval As New ALL.AP_frmApprovedLog
            With Approval
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value
                .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            Approval.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Reloads the entry's state for the current `MRowID` using the current `Status` and
    ''' `MenuAllow`. It copies `iStatus` and `iApp` into the hidden boxes and enables delete and
    ''' edit from `CanDel` and `CanEdit`. A checked `IsCZ` then disables both, overriding whatever
    ''' the entry allowed.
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

        If chkIsCZ.Checked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub

    ''' <summary>
    ''' The local variable `Find` hides the form's `Find` method, hence `Me.Find`. The list's own
    ''' WHERE clause is combined with the dialog's filter only when the dialog returns OK, and the
    ''' dialog is disposed either way.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim Find As New ALL.JS_frmAdvFind
        With Find
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        Find.Dispose()
    End Sub

    ''' <summary>
    ''' A plain search uses only the list's WHERE clause, with an empty advanced filter.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick


        ' Opening tab 1 makes the tab-change handler load the details of the double-clicked row.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

#End Region

End Class
