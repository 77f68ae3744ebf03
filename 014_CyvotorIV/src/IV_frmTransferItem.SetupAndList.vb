' Drives the item transfer document form: Me_Load fills the header combo lists, sets up the
' read-only list grid dgvList and the editable detail grid dgvDetail, runs the first list query,
' binds the header controls to bds and adds the status button. The list grid's SQLNoRow and
' SQLException strings limit every query by open-list mode, by TransID and, above privilege 1, by
' creator, and OpenMRowID reuses SQLException to drill down to one MRowID. Index 1 of
' SuperTabControl1 is where the current MRowID's detail is loaded, either on tab change or when
' the bound lblMRowID text changes. While Status is above 1, tab 0 is blocked and detail loading
' is skipped. LockEntry re-reads status and approval through _Entry and sets the action bar's edit
' and delete switches after every status action.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Partial Public Class IV_frmTransferItem
  Inherits Libs.JS_Form

#Region "Create form"
  Private Sub Grid()
    Dim col As New JS_GridCol(MenuID, dgvList)
    With dgvList
      .AutoGenerateColumns = False
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .IsUsedID = True 'Allow write entry ID
      .IsUseAdvMenu = True 'Create advance menu for grid
      .IsUseSearchBar = True 'Create search bar for grid
      .IsUseSummaryBar = False 'Create summary bar for grid
      .ReadOnly = True
      .CreatePanel()
      ' OpenListID picks the default row filter: "01" keeps today's documents, "02" keeps the
      ' current period, and any other value keeps only rows whose DocumentID is empty.
      Select Case _AP.OpenListID
        Case "01"
          .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
        Case "02"
          ' Single quotes are doubled so the value stays one SQL literal, e.g. PeriodID A'1
          ' becomes (G.PeriodID='A''1').
          .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
        Case Else
          .SQLNoRow = "(G.DocumentID='')"
      End Select
      ' Every list query is limited to this transaction; OpenMRowID builds its drill-down WHERE
      ' from this same string.
      .SQLException = "(G.TransID='" & Replace(TransID, "'", "''") & "')"
      ' Users with a privilege level above 1 see only documents they created.
      If iPri > 1 Then
        .SQLException &= " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')" 'Creator
      End If
    End With
  End Sub
  Private Sub GridDetail()
    ' The layout key is MenuID plus "D", which keeps the detail columns apart from the list grid,
    ' which is keyed by MenuID alone.
    Dim Cols As New JS_GridCol(MenuID & "D", dgvDetail)
    With dgvDetail
      .AutoGenerateColumns = False 'Thuong False
      .IsUseSearchBar = False 'Create search bar for grid
      .IsUseSummaryBar = True 'Create summary bar for grid
      .ReadOnly = False
      .IsViewUM = True
      .EnterMode = JS_Grid.EnterModeValue.MoveNext 'Press col out row
      .CreatePanel()
    End With

    'Item
    Dim _ItemID, _ColorID As JS_GridColComboEx
    Dim _StoreID1, _StoreID2 As JS_GridColComboEx
    Dim _InvAcctID1, _InvAcctID2 As JS_GridColComboEx

    ' Each DirectCast fails if the named column is not a JS_GridColComboEx, so the column
    ' definitions must keep these names and types.
    _ItemID = DirectCast(dgvDetail.Columns("ItemID"), JS_GridColComboEx)
    JS_sItemList(_ItemID, 4)
    _ColorID = DirectCast(dgvDetail.Columns("ColorID"), JS_GridColComboEx)
    JS_sCFColorList(_ColorID, "", True)
    _StoreID1 = DirectCast(dgvDetail.Columns("StoreID1"), JS_GridColComboEx)
    ' The source and destination store columns use the same iStore filter, so both sides offer the
    ' same set of stores.
    JS_sCFStoreList(_StoreID1, "(iStore IN (0,1,5,6,7))", False, False, True)
    _StoreID2 = DirectCast(dgvDetail.Columns("StoreID2"), JS_GridColComboEx)
    JS_sCFStoreList(_StoreID2, "(iStore IN (0,1,5,6,7))", False, False, True)

    _InvAcctID1 = DirectCast(dgvDetail.Columns("InvAcctID1"), JS_GridColComboEx)
    ' Both inventory account columns list only accounts with IsInv=1.
    JS_sCFAccountList(_InvAcctID1, "(IsInv=1)", True, True)
    _InvAcctID2 = DirectCast(dgvDetail.Columns("InvAcctID2"), JS_GridColComboEx)
    JS_sCFAccountList(_InvAcctID2, "(IsInv=1)", True, True)
  End Sub

#End Region

#Region "Bind"
  ''' <summary>
  ''' Binds each header control to a field of the current bds row with formatting enabled.
  ''' lblMRowID's text then follows the selected row, which raises lblMRowID_TextChanged. Bind must
  ''' run once only, because WinForms refuses a second binding on the same control property.
  ''' </summary>
  Private Sub Bind()
    'Master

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
    ' The numeric controls are bound through Text, not Value, so values pass through string
    ' conversion.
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
#End Region

#Region "Lock entry event"
  ''' <summary>
  ''' Sets the action bar status to 1 when bds holds at least one row and to 0 when it is empty.
  ''' </summary>
  Private Sub LockEdit()
    If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
  End Sub
#End Region

#Region "On Active window"
  Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' Static keeps this flag between activations of the same form instance, so the tab walk below
    ' runs only on the first activation.
    Static _ControlCreated As Boolean

    If _ControlCreated = False Then
      ' Every tab page is selected once and each control is left on index 0, so pages that were
      ' never shown get visited before the user works with them.
      SuperTabControl1.SelectedTabIndex = 1
      SuperTabControl2.SelectedTabIndex = 3
      SuperTabControl2.SelectedTabIndex = 2
      SuperTabControl2.SelectedTabIndex = 1
      SuperTabControl2.SelectedTabIndex = 0 'Tu kiem tra tren param
      SuperTabControl3.SelectedTabIndex = 0
      SuperTabControl1.SelectedTabIndex = 0
      _ControlCreated = True
    End If
    ' Runs on every activation but does nothing unless a drill-down is pending on MenuRun.
    OpenMRowID()
  End Sub
  ''' <summary>
  ''' Opens the document another menu asked for. IsThrilldown is cleared before the search so that
  ''' later activations do not repeat it. With SQLException (G.TransID='T') and RowID R1 the filter
  ''' becomes WHERE (G.TransID='T') AND (G.MRowID='R1'), and the form then moves to tab index 1.
  ''' </summary>
  Private Sub OpenMRowID()
    Dim SQLWhere As String
    If Status > 1 Then Exit Sub
    If MenuRun Is Nothing Then Exit Sub
    If MenuRun.IsThrilldown = False Then Exit Sub
    MenuRun.IsThrilldown = False
    dgvList.FindClear()

    SQLWhere = dgvList.SQLException
    ' With no base filter the MRowID condition stands alone, avoiding a dangling AND.
    If SQLWhere.Equals("") Then
      SQLWhere = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
    Else
      SQLWhere = " WHERE " & SQLWhere & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
    End If
    Find(SQLWhere, "")
    SuperTabControl1.SelectedTabIndex = 1
  End Sub
#End Region

#Region "Load"
  ''' <summary>
  ''' _Entry must exist before ButtonStatus hands it to the status button. Grid must set SQLNoRow
  ''' and SQLException before dgvList.Find runs the first query.
  ''' </summary>
  Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    _Trans = New JS_Trans(TransID)
    _Entry = New JS_Entry(TransID)
    _Stamp = New JS_Stamp(TransID)

    JS_sAPProfileList(cmbProfileID, TransID)
    JS_sAPBranchList(cmbBranchID, "", True, True)
    JS_sObjectList(cmbObjectID, 2, 0)
    JS_sCFTransporterList(cmbTransporterID)
    JS_sCFJobList(cmbJobID, "", True, True)
    JS_sCFCostList(cmbCostID, "", True, True)

    JS_sCFACode1List(cmbACode1ID, "", True, True)
    JS_sCFACode2List(cmbACode2ID, "", True, True)
    JS_sCFACode3List(cmbACode3ID, "", True, True)
    JS_sCFACode4List(cmbACode4ID, "", True, True)
    JS_sCFACode5List(cmbACode5ID, "", True, True)

    Grid()
    GridDetail()
    dgvList.Find()

    Bind()
    JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
    ButtonStatus()
    nudiData.Minimum = 0
    ' nudiData is left open for editing only when the profile is not dual-book.
    If _AP.IsDualBook = False Then nudiData.LockedEdit = False

    ' btnIS and btnConfirm are shown or hidden by the configuration keys "IS" and "IME".
    Dim CFG As New AP_clsConfig
    btnIS.Visible = CFG.IsVisible("IS")
    btnConfirm.Visible = CFG.IsVisible("IME")
  End Sub
#End Region

#Region "KeyDown"
  ''' <summary>
  ''' Ctrl plus a digit, on the main row or the keypad, switches tabs: 1 and 2 select
  ''' SuperTabControl1 pages, and 3 to 5 select SuperTabControl2 pages.
  ''' </summary>
  Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.Control = True Then
      Select Case e.KeyCode
        Case Keys.D1, Keys.NumPad1
          ' The first page cannot be reached by shortcut while Status is above 1.
          If Status > 1 Then Exit Sub
          SuperTabControl1.SelectedTabIndex = 0
          Return
        Case Keys.D2, Keys.NumPad2
          SuperTabControl1.SelectedTabIndex = 1
          Return
        Case Keys.D3, Keys.NumPad3
          SuperTabControl2.SelectedTabIndex = 0
          Return
        Case Keys.D4, Keys.NumPad4
          SuperTabControl2.SelectedTabIndex = 1
          Return
        Case Keys.D5, Keys.NumPad5
          SuperTabControl2.SelectedTabIndex = 2
          Return
        Case Keys.D6, Keys.NumPad6
          If btnIS.Enabled = False Then Exit Sub
          Return
        Case Keys.D7, Keys.NumPad7

          Return
      End Select
    End If
  End Sub
#End Region

#Region "Tabstrip"
  ''' <summary>
  ''' Choosing index 0 while Status is above 1 bounces to index 1. That reassignment raises this
  ''' event again, and the second pass then exits on the Status check without loading the detail.
  ''' </summary>
  Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
    If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1

    If SuperTabControl1.SelectedTabIndex = 1 Then
      If Status > 1 Then Exit Sub
      LoadDetail(lblMRowID.Text)
    End If
  End Sub
#End Region
  ''' <summary>
  ''' Fires when the bound row changes. Status and buttons are always refreshed, but the detail is
  ''' loaded only when the form is not on tab index 0.
  ''' </summary>
  Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
    If Status > 1 Then Exit Sub
    LockEntry()
    If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
    LoadDetail(lblMRowID.Text)
  End Sub
#Region "Status and Approved"

  ''' <summary>
  ''' Adds the status button as an item of SuperTabControl1. ItemClick and ExpandChange both go to
  ''' one handler, and when the sender's Tag matches no case only LockEntry runs.
  ''' </summary>
  Private Sub ButtonStatus()
    btnStatus = New JS_StatusButton()
    btnStatus.Entry = _Entry
    btnStatus.SubItem()
    SuperTabControl1.Tabs.Add(btnStatus)
    AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
    AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
  End Sub
  Private Sub ButtonStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Tag is read late-bound from the sender. The first argument of _Entry.Update chooses the
    ' field (1 approval, 2 closed, 3 locked) and the second gives its value. The grid cell is
    ' changed only when the update returns True.
    Select Case sender.Tag
      Case "AP" 'Approved
        MultiApproval(2)
      Case "RL" 'Reliase
        MultiApproval(1)
      Case "CL" 'Close
        If _Entry.Update(2, 1) = True Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
      Case "OP" 'Open
        If _Entry.Update(2, 0) = True Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
      Case "LK" 'Lock
        If _Entry.Update(3, 1) = True Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
      Case "UL" 'Unlock
        If _Entry.Update(3, 0) = True Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
      Case "AT" 'Attachment
        SuperTabControl1.SelectedTabIndex = 1
        ' Attachments and messages are keyed by the current MRowID and shown modally over this
        ' form.
        Dim _Frm As New ALL.JS_frmFileEmbedList
        With _Frm
          .MenuID = MenuID
          .MenuAllow = MenuAllow
          .EntryID = lblMRowID.Text
          .EntryName = txtDocumentID.Text
          .ShowDialog(Me)
        End With
      Case "MSG" 'Message
        SuperTabControl1.SelectedTabIndex = 1
        Dim _Frm As New ALL.UT_frmMessage
        With _Frm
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
  ''' When the transaction has approval steps (iAppS above 0), the approval log dialog decides the
  ''' result and its iAppStatus is copied back after it closes, so _iApp is not used. Otherwise the
  ''' given value is written directly and shown only if the update succeeds.
  ''' </summary>
  Private Sub MultiApproval(ByVal _iApp As Byte)
    If _Trans.iAppS > 0 Then
      Dim _Frm As New ALL.AP_frmApprovedLog
      With _Frm
        .TransID = TransID
        .MRowID = lblMRowID.Text
        .BranchID = cmbBranchID.Text
        .DocumentID = txtDocumentID.Text
        .iAppStatus = nudiApp.Value
        .Amount = 0
        .ShowDialog()
        nudiApp.Value = .iAppStatus
      End With
      _Frm.Dispose()
    Else
      If _Entry.Update(1, _iApp) = True Then nudiApp.Value = _iApp
    End If
  End Sub
#End Region

#Region "Status color"

  ''' <summary>
  ''' Loads the entry for the current MRowID and takes delete and edit rights from it. A nonzero
  ''' iStatus then overrides them: delete goes off, and edit stays on only when CanEdit, CanRL and
  ''' Status&lt;=1 all hold. For example, iStatus 1 with CanRL False disables edit.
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

    If nudiStatus.Value > 0 Then
      JS_ActionBar1.DelEnable = False
      JS_ActionBar1.EditEnable = CanEdit AndAlso CanRL AndAlso Status <= 1
      LockCell()
    End If
  End Sub

#End Region

#Region "Grid event"
  Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
    Dim _Frm As New ALL.JS_frmAdvFind
    With _Frm
      .SearchID = MenuID
      If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        ' The advanced conditions are combined with the grid's current search filter.
        Find(dgvList.SQLWhere, .SQLWhere)
      End If
    End With
    _Frm.Dispose()
  End Sub
  Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
    Find(dgvList.SQLWhere, "")
  End Sub
  Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
    ' Changing the tab raises SuperTabControl1_SelectedTabChanged, which loads the detail.
    SuperTabControl1.SelectedTabIndex = 1
  End Sub
#End Region

#Region "Friendly Menu"
  ''' <summary>
  ''' A right-click on a DocumentID or ObjectID cell opens a JS_MenuRun menu at the mouse for that
  ''' row. Date1 and Date2 are both the document date, and only ModuleID and MenuID differ between
  ''' the two columns.
  ''' </summary>
  Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
    If dgvList.CurrentCell Is Nothing Then Exit Sub
    ' Header clicks report index -1 and are ignored.
    If ((e.RowIndex >= 0) AndAlso (e.ColumnIndex >= 0)) = False Then Exit Sub

    If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub

    Dim _Col As String = dgvList.Columns(e.ColumnIndex).Name
    Select Case _Col
      Case "DocumentID", "ObjectID"
        Dim _Frm As New JS_MenuRun
        Dim _Row As DataRowView = CType(dgvList.Rows(e.RowIndex).DataBoundItem, DataRowView)

        With _Frm
          .RowID = _Row("MRowID").ToString
          .EntryID = CStr(dgvList.Item(_Col, e.RowIndex).Value)
          .Date1 = CDate(_Row("DocumentDate"))
          .Date2 = CDate(_Row("DocumentDate"))
          .CanPrt = CanPrt
          .Position = MousePosition
        End With
        Select Case _Col
          Case "DocumentID"
            With _Frm
              .ModuleID = "IV"
              .MenuID = "IT"
            End With
          Case "ObjectID"
            With _Frm
              .ModuleID = "DM"
              .MenuID = "OBJ"
            End With
        End Select
        ALL.JS_MenuFR(_Frm)
    End Select
  End Sub

#End Region

End Class
