Imports DevComponents.DotNetBar
Partial Public Class IV_frmTransferImport
    Inherits Libs.JS_Form

#Region "Create"
    ''' <summary>
    ''' Sets up the document list grid. SQLNoRow is the list's filter, picked by _AP.OpenListID:
    ''' "01" limits it to documents dated today, "02" to the current period, and any other value
    ''' matches only an empty DocumentID. SQLException is a fixed filter for this transaction type.
    ''' </summary>
    Private Sub Grid()
        Dim _Cols As New Libs.JS_GridCol(Me.MenuID, dgvList)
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
            ' For example, with OpenListID "02" and PeriodID P1, the filter becomes
            ' (G.PeriodID='P1').
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & Libs.Funs.JS_fCDate(Today) & ")"
                Case "02" : .SQLNoRow = "(G.PeriodID='" & _AP.PeriodID & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' OpenMRowID reads SQLException back as the base of its WHERE clause, so every filter
            ' built here must be a valid SQL condition.
            .SQLException = "(G.TransID='" & TransID & "')"
            ' When iPri is above 1, the list is limited to documents whose CreatorID is the
            ' logged-in user.
            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & Libs.Common.JS_UserID & "')"
        End With
    End Sub

    ''' <summary>
    ''' Sets up the editable line grid, using the column layout stored under MenuID plus "D". It
    ''' then fills the store and account combo columns.
    ''' </summary>
    Private Sub GridDetail()
        Dim _Cols As New Libs.JS_GridCol(Me.MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = Libs.JS_Grid.EnterModeValue.Selected
            .CreatePanel()
            ' LocationID1 stays hidden unless RequiredCell-style checks make a column visible to
            ' show an error mark.
            .Columns("LocationID1").Visible = False
        End With
        Dim iCol1 As Libs.JS_GridColComboEx
        iCol1 = dgvDetail.Columns("StoreID1")
        ' The issuing store column (StoreID1) lists only stores with iStore 4. The receiving store
        ' column (StoreID2) lists stores with iStore 0, 1, 5, 6 or 7.
        Libs.ComboCF.JS_sCFStoreList(iCol1, "(iStore IN (4))", False, True, True)
        Dim iCol2 As Libs.JS_GridColComboEx
        iCol2 = dgvDetail.Columns("StoreID2")
        Libs.ComboCF.JS_sCFStoreList(iCol2, "(iStore IN (0,1,5,6,7))", False, True, True)

        Dim iCol3 As Libs.JS_GridColComboEx
        iCol3 = dgvDetail.Columns("InvAcctID1")
        ' Both inventory account columns list only accounts flagged IsInv=1.
        Libs.ComboCF.JS_sCFAccountList(iCol3, "(IsInv=1)", True, True)
        Dim iCol4 As Libs.JS_GridColComboEx
        iCol4 = dgvDetail.Columns("InvAcctID2")
        Libs.ComboCF.JS_sCFAccountList(iCol4, "(IsInv=1)", True, True)
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of bds, with formatting enabled. lblMRowID is
    ''' bound to MRowID, so each move of the binding position changes its text and raises
    ''' lblMRowID_TextChanged.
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
            cmbITBranchID.DataBindings.Add(New Binding("Text", bds, "ITBranchID", True))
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

            cmbTransporterID.DataBindings.Add(New Binding("Text", bds, "TransporterID", True))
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
    ''' Sets the action bar to status 1 when the list has records and to 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            Me.JS_ActionBar1.Status = 1
        Else
            Me.JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' On the first activation, each tab is selected once so that the controls on every page get
    ''' created. The tabs are then set back to their start pages, and _ControlCreated keeps this
    ''' from running again.
    ''' </summary>
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            'Create when form is focus
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 3
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0

            _ControlCreated = True
        End If
        ' OpenMRowID runs on every activation, but it does nothing unless a drill-down request is
        ' pending.
        OpenMRowID()
    End Sub
    ''' <summary>
    ''' Opens the one document named by MenuRun.RowID, and only when the form is not adding or
    ''' editing and a drill-down flag is set.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If Not MenuRun.IsThrilldown Then Exit Sub
        ' The flag is cleared before the search, so later activations do not repeat it.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim Where As String
        Where = dgvList.SQLException
        ' With an empty SQLException the WHERE is just the MRowID test. Otherwise both are joined.
        ' For example, "(G.TransID='T')" becomes " WHERE (G.TransID='T') AND (G.MRowID='R')".
        If Where.Equals("") Then
            Where = " WHERE (G.MRowID='" & MenuRun.RowID & "')"
        Else
            Where = " WHERE " & Where & " AND (G.MRowID='" & MenuRun.RowID & "')"
        End If
        Find(Where)
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' _Trans, _Entry and _Stamp are created first, because ButtonStatus, MultiApproval,
        ' LockEntry and LoadDetail all use them.
        _Trans = New Libs.JS_Trans(TransID)
        _Entry = New Libs.JS_Entry(TransID)
        _Stamp = New Libs.JS_Stamp(TransID)

        Libs.ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        Libs.ComboAP.JS_sAPBranchList(cmbBranchID, , True)
        Libs.ComboAP.JS_sAPBranchList(cmbITBranchID)
        Libs.DataLoad.JS_sObjectList(cmbObjectID, 2, 0)

        Libs.ComboCF.JS_sCFTransporterList(cmbTransporterID)
        Libs.ComboCF.JS_sCFJobList(cmbJobID)
        Libs.ComboCF.JS_sCFCostList(cmbCostID)
        Libs.ComboCF.JS_sCFACode1List(cmbACode1ID)
        Libs.ComboCF.JS_sCFACode2List(cmbACode2ID)
        Libs.ComboCF.JS_sCFACode3List(cmbACode3ID)
        Libs.ComboCF.JS_sCFACode4List(cmbACode4ID)
        Libs.ComboCF.JS_sCFACode5List(cmbACode5ID)

        ' Both grids are configured before dgvList.Find and Bind run, so they use the SQL filters
        ' and columns set above.
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ' Adds a "GJ" print entry to the action bar, with the shortcut Ctrl+G.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        ButtonStatus()
        Me.nudiData.Minimum = 0
        ' nudiData can be edited only when _AP.IsDualBook is true.
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False
    End Sub
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+1 opens the list tab only outside add or edit. Ctrl+2 to Ctrl+5 switch tabs. Ctrl+6
        ' and Ctrl+7 (or Ctrl+B) press btnTE and btnTEID, but only when the button is enabled.
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Exit Sub
                    Me.SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    Me.SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    Me.SuperTabControl2.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    Me.SuperTabControl2.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    Me.SuperTabControl2.SelectedTabIndex = 2
                Case Keys.D6, Keys.NumPad6
                    If Not Me.btnTE.Enabled Then Exit Sub
                    Me.btnTE_Click(Me.btnTE, New System.EventArgs)
                Case Keys.D7, Keys.NumPad7, Keys.B
                    If Not Me.btnTEID.Enabled Then Exit Sub
                    Me.btnTEID_Click(Me.btnTEID, New System.EventArgs)
            End Select
        End If
    End Sub
    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While adding or editing (Status above 1), the list tab cannot be selected and the form
        ' is pushed back to tab 1. Detail is reloaded on tab 1 only outside add or edit.
        If Status > 1 And SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblMRowID.TextChanged
        ' During add or edit, a new MRowID written into the label does not reload the lines, so
        ' lines being entered are kept.
        If Status > 1 Then Exit Sub
        LockEntry()
        ' Permissions refresh on every record move, but the lines load only while the detail tab
        ' is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Adds the status menu button as a tab on SuperTabControl1. ItemClick and ExpandChange both go
    ''' to ButtonStatus_Click, which acts on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New Libs.JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub
    Private Sub ButtonStatus_Click(sender As Object, e As EventArgs)
        ' AP and RL go through MultiApproval with 2 and 1. CL and OP write 1 or 0 to _Entry field
        ' 2, and LK and UL do the same to field 3. The list cell for the current row changes only
        ' when Update returns True.
        Select Case sender.Tag
            Case "AP" : MultiApproval(2)
            Case "RL" : MultiApproval(1)
            Case "CL" : If _Entry.Update(2, 1) Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT" : SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New ALL.JS_frmFileEmbedList
                With frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow

                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text

                    .ShowDialog(Me)
                End With
            Case "MSG" : SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New ALL.UT_frmMessage
                With frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = Me.lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text

                    .ShowDialog(Me)
                End With
        End Select

        ' LockEntry runs after every action, including an ExpandChange whose Tag matches no case,
        ' so the status, approval and permission flags are reloaded.
        LockEntry()
    End Sub
    Private Sub MultiApproval(ByVal _iApp As Byte)
        ' When the transaction has approval steps (iAppS above 0), the approval log dialog decides
        ' the new status and writes it back to nudiApp. Otherwise _iApp is written directly.
        If _Trans.iAppS > 0 Then
            Dim frm As New ALL.AP_frmApprovedLog
            With frm
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text

                .DocumentID = txtDocumentID.Text
                .iAppStatus = System.Convert.ToByte(Me.nudiApp.Value)

                ' The approval dialog is always given an amount of 0.
                .Amount = 0
                .ShowDialog()
                Me.nudiApp.Value = .iAppStatus
            End With
            frm.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub
    ''' <summary>
    ''' The local _Entry is set to the form's _Entry field, so EntryLoad updates the shared object.
    ''' Setting the local to Nothing at the end leaves the field as it was.
    ''' </summary>
    Private Sub LockEntry()
        Dim _Entry As Libs.JS_Entry
        _Entry = Me._Entry
        With _Entry
            ' ActionStatus and MenuAllow are set before EntryLoad, so that CanDel and CanEdit
            ' reflect the current mode and rights.
            .ActionStatus = Me.Status : .MenuAllow = Me.MenuAllow
            .EntryLoad(Me.lblMRowID.Text)

            Me.nudiStatus.Value = .iStatus
            Me.nudiApp.Value = .iApp

            Me.JS_ActionBar1.DelEnable = .CanDel
            Me.JS_ActionBar1.EditEnable = .CanEdit
        End With
        _Entry = Nothing
    End Sub

    Private Sub dgvList_AdvMenuClick(sender As Object, e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New ALL.JS_frmAdvFind
        With frm
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The grid's own search condition goes in as Where1 and the advanced-find
                ' condition as Where2. Find passes both to the stored procedure.
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        frm.Dispose()
    End Sub

    Private Sub dgvList_FindClick(sender As Object, e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub
    Private Sub dgvList_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvList.DoubleClick
        Me.SuperTabControl1.SelectedTabIndex = 1
    End Sub
    Private Sub dgvList_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' Only a right-click on a DocumentID or ObjectID cell opens a linked menu, and only when a
        ' real cell is current.
        If Not e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim Name As String
        Name = dgvList.Columns(e.ColumnIndex).Name
        Select Case Name
            Case "DocumentID", "ObjectID"
                Dim _MenuRun As New Libs.JS_MenuRun
                Dim _Row As System.Data.DataRowView = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)
                With _MenuRun
                    .RowID = _Row("MRowID").ToString
                    .EntryID = dgvList.Item(Name, e.RowIndex).Value
                    ' Date1 and Date2 are both set to the row's DocumentDate, which gives a
                    ' one-day range.
                    .Date1 = CDate(_Row("DocumentDate")) : .Date2 = CDate(_Row("DocumentDate"))
                    .CanPrt = Me.CanPrt
                    .Position = MousePosition
                End With
                Select Case Name
                    ' DocumentID links to module IV, menu IT. ObjectID links to module DM, menu
                    ' OBJ.
                    Case "DocumentID" : With _MenuRun : .ModuleID = "IV" : .MenuID = "IT" : End With
                    Case "ObjectID" : With _MenuRun : .ModuleID = "DM" : .MenuID = "OBJ" : End With
                End Select
                ALL.MenuAll.JS_MenuFR(_MenuRun)
        End Select
    End Sub
#End Region

#Region "Find"
    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        ' lblMRowID is cleared first. If the session save fails, the old list stays bound while
        ' the label is empty.
        lblMRowID.Text = ""
        Dim _SQLParaName As String()
        Dim _SQLParaValue As Object()
        Dim _Session As New Libs.JS_Session
        With _Session
            ' The session stores the branch scope under RowID with code "%".
            ' IV_spTransferItem_Find receives the same RowID as @SessionID.
            .CFID = "BranchID"
            .SessionID = RowID : .iAllow = 1 : .CodeID = "%"
            If Not .Save12() Then Exit Sub
        End With

        _SQLParaName = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        _SQLParaValue = {RowID, _Where1, _Where2, Libs.Common.JS_OutputName}

        _dt = Libs.Data.JS_fReturnDataTable("IV_spTransferItem_Find", _SQLParaName, _SQLParaValue, True)
        bds.DataSource = _dt
        ' The new table is attached to the action bar and the list grid through bds. LockEdit then
        ' sets the bar's status from the new record count.
        Me.JS_ActionBar1.BindingBar = bds

        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim _SQLParaName As String()
        Dim _SQLParaValue As Object()

        _SQLParaName = {"@MRowID", "@TransID"}
        ' The line query always passes the literal "TE" as @TransID, not the form's TransID.
        _SQLParaValue = {_MRowID, "TE"}

        _dtD = Libs.Data.JS_fReturnDataTable("IV_spTransferItemDetail_Load", _SQLParaName, _SQLParaValue, True)
        dgvDetail.DataSource = _dtD
        ' The stamp is read for lblMRowID.Text, not for the _MRowID argument, and is stored in
        ' lblStampID, which is bound to StampID.
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
        ' LockCell runs after the new lines are bound, so it applies to the rows just loaded.
        LockCell()
    End Sub
#End Region

End Class
