Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.DataLoad

''' <summary>
''' The production plan's list, grids, bindings, start-up, quantities, stock allocation, save, print and
''' numbering on the PM_spProductionPlan procedures, on the pattern of the material plan
''' (PM_frmProductionMaterial): products asked (F), products to make (P) and the materials they need (M).
''' </summary>
Partial Public Class PM_frmProductionPlan
    Inherits Cyvotor.Libs.JS_Form

#Region "Grids"
    Private Sub Grid()
        ' Lists entries of the current period and of this transaction only. Single quotes in the
        ' values are doubled so each value stays inside its SQL string literal.
        ListGrid(dgvList, MenuID, "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')", "(P.TransID='" & Replace(TransID, "'", "''") & "')")
        ' When iPri is above 1, the list is narrowed further to entries whose CreatorID is the
        ' signed-in user.
        If iPri > 1 Then dgvList.SQLException &= " AND (P.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
    End Sub


    Private Sub Bind()
        ' lblMRowID carries the current row id from bds. Its TextChanged handler refreshes entry
        ' rights and reloads the detail grids, so moving the list position drives the whole detail
        ' view.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "SOID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        ' A null DocumentDate shows as today, and an empty picker writes today back, so this
        ' binding never stores DBNull in the column.
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
    End Sub

    Private Sub LockEdit()
        ' Status 1 is set when the list has rows and 0 when it is empty, so the action bar's
        ' actions follow whether there is a current entry.
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Form"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The transaction, entry and stamp helpers are built first because ButtonStatus, LockEntry
        ' and LoadDetail all use them. The combos are filled before Bind so the bound Text values
        ' can find their items.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sAPSystemList(cmbiApp, "iApp", "")
        JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        JS_sObjectList(cmbObjectID, 0, 2)

        Grid()
        LineGrid(dgvF, MenuID & "F")
        ' Only the asked-products grid gets combo lists, for item and color. The P and M grids are
        ' filled by the calculations.
        JS_sItemList(CType(dgvF.Columns("FItemID"), JS_GridColComboEx), 3)
        JS_sCFColorList(CType(dgvF.Columns("FColorID"), JS_GridColComboEx), "", True)
        LineGrid(dgvP, MenuID & "P")
        LineGrid(dgvM, MenuID & "M")
        ' The grid bar edits dgvF and uses RowID as the line key.
        JS_GridBar1.DataGrid = dgvF
        JS_GridBar1.PKID = "RowID"

        dgvList.Find()
        Bind()
        ButtonStatus()
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs only on the first activation. Each tab is selected once in turn, and the form ends
        ' on the list tab and the first detail tab.
        If _ControlCreated Then Exit Sub
        tabList.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 1 : SuperTabControl2.SelectedTabIndex = 0
        tabDetail.SelectedTabIndex = 2 : tabDetail.SelectedTabIndex = 1 : tabDetail.SelectedTabIndex = 0
        tabList.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    Private Sub tabList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabList.SelectedTabChanged
        ' While adding or editing (Status above 1), the list tab cannot be shown and selection
        ' bounces to the detail tab. Entering the detail tab in view mode reloads that entry's
        ' grids.
        If Status > 1 AndAlso tabList.SelectedTabIndex = 0 Then tabList.SelectedTabIndex = 1
        If tabList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' While editing, the row id label is changed by the code itself, so nothing is reloaded.
        ' In view mode rights are refreshed on each change, and grids load only if the detail tab
        ' is showing; otherwise the tab change handler loads them.
        If Status > 1 Then Exit Sub
        LockEntry()
        If tabList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub ButtonStatus()
        ' The status button is added to tabList as a tab. Both a click on one of its items and an
        ' expand change are routed to ButtonStatus_Click, which takes the sender's Tag as the
        ' action id.
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        tabList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(CStr(sender.Tag))
    End Sub

    Private Sub ButtonStatus(ByVal _btnID As String)
        ' AP and RL set approval to 2 or 1. CL/OP and LK/UL write the closed or locked flag into
        ' the current list row only when _Entry.Update succeeds, so the list shows it without a
        ' new search. AT and MSG open the attachment and message dialogs for the current entry.
        Select Case _btnID
            Case "AP" : If _Entry.Update(1, 2) Then cmbiApp.SelectedValue = 2
            Case "RL" : If _Entry.Update(1, 1) Then cmbiApp.SelectedValue = 1
            Case "CL" : If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                tabList.SelectedTabIndex = 1
                With New ALL.JS_frmFileEmbedList
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                tabList.SelectedTabIndex = 1
                With New ALL.UT_frmMessage
                    .MenuID = MenuID : .MenuAllow = MenuAllow : .MenuName = Me.Text
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        ' Runs for every id, unknown ones included, so combos and edit/delete rights always
        ' reflect the entry's new state.
        LockEntry()
    End Sub

    Private Sub LockEntry()
        ' Loads the entry state for the current row id under the current status and menu rights.
        ' Its approval, status and edit/delete permissions are then copied to the form.
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiApp.SelectedValue = .iApp
            cmbiStatus.SelectedValue = .iStatus
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        ' On OK the list is searched with its own filter plus the dialog's filter. The dialog is
        ' disposed whether or not it was confirmed.
        With New ALL.JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        tabList.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Shows the list's context menu for the clicked cell, given the transaction, current row
        ' id and document date.
        ListMenu(Me, dgvList, e, TransID, lblMRowID.Text, cldDocumentDate.Value)
    End Sub

    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        ' Rows are colored by due date only when the PM setup asks for it (IsColorPP).
        If _PM.IsColorPP Then DueColor(dgvList, e.RowIndex)
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' The row id is cleared first. When the search returns Nothing, the previous list and
        ' bindings stay in place. Otherwise bds is rebound to the action bar and list, and
        ' LockEdit sets the status from the row count.
        lblMRowID.Text = ""
        Dim _dt As DataTable = FindList("PM_spProductionPlan_Find", RowID, _Where1, _Where2)
        If _dt Is Nothing Then Exit Sub
        _dtList = _dt
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Loads the asked products (F), products to make (P) and materials (M) for the given
        ' master row. Each of the three grids is rebound to its table.
        _dtF = JS_fReturnDataTable("PM_spProductionPlanF_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvF.DataSource = _dtF
        _dtP = JS_fReturnDataTable("PM_spProductionPlanP_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvP.DataSource = _dtP
        _dtM = JS_fReturnDataTable("PM_spProductionPlanM_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvM.DataSource = _dtM
        JS_GridBar1.Data = _dtF
        ' Every row's Factor lock is recomputed because the new tables carry their own
        ' IsFixedFactor and units.
        For i As Integer = 0 To dgvF.RowCount - 1 : LockCellF(i) : Next
        For i As Integer = 0 To dgvP.RowCount - 1 : LockCellP(i) : Next
        For i As Integer = 0 To dgvM.RowCount - 1 : LockCellM(i) : Next
        ' Freshly loaded data counts as unchanged in both F and P.
        _IsFChange = False : _IsPChange = False
        ' The stamp is read for the id in lblMRowID, not for the _MRowID argument.
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "Lines"
    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        ' The three IsSameUM wrappers bind the shared unit check to one grid each, so the LockCell
        ' routines stay parallel.
        Return IsSameUM(dgvF, _Row)
    End Function

    Private Function IsSameUMP(ByVal _Row As Integer) As Boolean
        Return IsSameUM(dgvP, _Row)
    End Function

    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        Return IsSameUM(dgvM, _Row)
    End Function

    Private Sub LockCellF(ByVal _Row As Integer)
        ' Factor is editable only when the item's factor is not fixed and IsSameUM is False. For
        ' example, IsFixedFactor False with differing units leaves it editable; either condition
        ' True locks it.
        dgvF.Item("Factor", _Row).ReadOnly = CBool(dgvF.Item("IsFixedFactor", _Row).Value) OrElse IsSameUMF(_Row)
    End Sub

    Private Sub LockCellP(ByVal _Row As Integer)
        dgvP.Item("Factor", _Row).ReadOnly = CBool(dgvP.Item("IsFixedFactor", _Row).Value) OrElse IsSameUMP(_Row)
    End Sub

    Private Sub LockCellM(ByVal _Row As Integer)
        dgvM.Item("Factor", _Row).ReadOnly = CBool(dgvM.Item("IsFixedFactor", _Row).Value) OrElse IsSameUMM(_Row)
    End Sub

    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        ' The shared QtyCalc works on dgvF, keyed by FItemID, for the edited column.
        QtyCalc(dgvF, "FItemID", _ColName, _iRow)
    End Sub

    ''' <summary>
    ''' The asked (RQ), in-stock (BA) and reserved (RS) quantity pairs of a product to make; what is left to
    ''' make is the asked quantity less the reserved one.
    ''' </summary>
    Private Sub QtyCalcP(ByVal _ColName As String, ByVal _iRow As Integer)
        ' A Factor change recomputes all three pairs (asked, in stock, reserved) from the
        ' inventory side, since False selects the non-volume direction.
        If _ColName.Equals("Factor") Then
            For Each _Sfx As String In New String() {"RQ", "BA", "RS"}
                QtyPair(dgvP, _Sfx, False, _iRow)
            Next
        ElseIf _ColName.Equals("InvQty") OrElse _ColName.Equals("VolQty") Then
            ' A direct edit of the remaining quantity only syncs its own Inv/Vol pair. It exits
            ' before the RQ minus RS step, so the user's value is not overwritten.
            QtyPair(dgvP, "", _ColName.StartsWith("Vol"), _iRow)
            Exit Sub
        Else
            ' Substring(6) drops the six-letter "InvQty" or "VolQty" prefix: "VolQtyRS" gives
            ' "RS", and the Vol prefix selects the volume side.
            QtyPair(dgvP, _ColName.Substring(6), _ColName.StartsWith("Vol"), _iRow)
        End If
        With dgvP
            ' The remaining quantity is asked minus reserved in both units. For example, InvQtyRQ
            ' 100 with InvQtyRS 30 gives InvQty 70. The cell values are subtracted as Object
            ' through late binding.
            .Item("InvQty", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - .Item("InvQtyRS", _iRow).Value
            .Item("VolQty", _iRow).Value = .Item("VolQtyRQ", _iRow).Value - .Item("VolQtyRS", _iRow).Value
        End With
    End Sub

    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        ' Shows stock balances for the grid on the selected detail tab under the session RowID.
        ' Tab 1 (products to make) uses "F", tab 2 (materials) uses "M", and any other tab uses
        ' the asked products with "F".
        Select Case tabDetail.SelectedTabIndex
            Case 1 : ItemBalance(dgvP, "F", RowID)
            Case 2 : ItemBalance(dgvM, "M", RowID)
            Case Else : ItemBalance(dgvF, "F", RowID)
        End Select
    End Sub
#End Region

#Region "Checks"

#End Region

#Region "Action bar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' A blank row is appended to the list table. bds is moved to it through its view index,
        ' because sorting or filtering can place the new row elsewhere than the end.
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblSOID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbiStatus.SelectedValue = 0
        ' New entries start unapproved (1) when the transaction needs approval, otherwise approved
        ' (2).
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        ' The profile is left empty unless exactly one profile exists, in which case that one is
        ' chosen.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        ' Loads the detail grids for the new, not yet saved id, which resets all three grids and
        ' the change flags.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Rights are refreshed just before deletion, so DelEnable reflects the entry's current
        ' state.
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is captured before Del because deleting moves the current row; the
        ' audit entry is written only on success.
        Dim _DocumentID As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", _DocumentID, 0D)
            LockEdit()
        End If
    End Sub




    Private Function SaveF() As Boolean
        ' CommitEdit pushes a pending cell edit into _dtF before the listed columns are written
        ' under session RowID. CalcP calls this first and stops if it fails.
        dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtF, "PM_spProductionPlanFTmp_Save", New String() {"SOMRowID", "SODRowID", "FItemID", "FColorID", "FItemSize", _
            "Date1", "Date2", "Factor", "InvQty", "VolQty", "Remarks"}, RowID)
    End Function

    Private Function SaveP() As Boolean
        ' Saves the products to make, including the RQ/BA/RS pairs, under the session RowID. CalcM
        ' does this before PM_spProductionPlanM_Calc reads that session.
        dgvP.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtP, "PM_spProductionPlanPTmp_Save", New String() {"FItemID", "FColorID", "FItemSize", "Date1", "Date2", "Factor", _
            "InvQtyRQ", "InvQtyBA", "InvQtyRS", "InvQty", "VolQty"}, RowID)
    End Function

    Private Function SaveM() As Boolean
        ' Saves the material lines under the same session id as the other two grids.
        dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtM, "PM_spProductionPlanMTmp_Save", New String() {"MItemID", "MColorID", "MItemSize", "Date1", "Date2", "Factor", "InvQty", "VolQty"}, RowID)
    End Function


    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction are re-read on every status change, so later checks use
        ' current settings.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then tabList.SelectedTabIndex = 1
        ' The list is usable only when CloseButton is True, and the calculation and SO buttons
        ' only when it is False.
        dgvList.Enabled = CloseButton
        ' Users cannot add dgvF rows through the grid; new lines come from DataAddRowF.
        dgvF.AllowUserToAddRows = False
        For Each _Button As DevComponents.DotNetBar.ButtonItem In New DevComponents.DotNetBar.ButtonItem() _
                {btnCalcF, btnCalcM, btnSO, btnSOID, mnuDelZero}
            _Button.Enabled = Not CloseButton
        Next
        ' Numbering is allowed in view mode (1) only with CanEdit, always in add mode (2), and
        ' never in other modes.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        JS_GridBar1.Enabled = Status > 1
        ' The document number cannot be typed when the transaction numbers automatically or while
        ' editing (Status 3).
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        PrintEntry(Me, lblMRowID.Text)
    End Sub

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In view mode the saved entry's number is changed; otherwise a new number is generated.
        If Status = 1 Then ChangeID(Me, lblMRowID.Text, txtDocumentID) Else AutoID()
    End Sub

    Private Function AutoID() As Boolean
        ' The number is built from the transaction, branch, object and document date.
        Return PM_Entry.AutoID(Me, _Trans, txtDocumentID, cmbBranchID.Text, cmbObjectID.Text, cldDocumentDate.Value)
    End Function
#End Region

#Region "Products asked"
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        ' Column -1 (header) is ignored, as are changes in view mode and changes with no current
        ' cell, as during data binding.
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvF
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "FItemID"
                    Dim _Cbo As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' Item attributes are copied only when the combo has a selected row; the
                    ' Factor lock is then redone for the new item.
                    If _Cbo.SelectedIndex < 0 Then Exit Select
                    For Each _Name As String In New String() {"ItemName", "InvUMID", "VolUMID", "iItem", "IsColor", "IsSize", "IsFixedFactor", "Factor"}
                        .Item(_Name, e.RowIndex).Value = _Cbo.ColValue(_Name)
                    Next
                    LockCellF(e.RowIndex)
                Case "Factor", "InvQty", "VolQty"
                    ' The _IsCalculating flag stops QtyCalcF's own cell writes from re-entering
                    ' here; CalcP and CalcM set the same flag. Finally clears it even if the
                    ' calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcF(_ColName, e.RowIndex)
                        _IsFChange = True
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Date1", "Date2"
                    ' When Date2 falls before Date1, the other date is moved to the edited one.
                    ' For example, setting Date1 to the 10th while Date2 is the 5th moves Date2 to
                    ' the 10th.
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        If _ColName = "Date1" Then .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value Else .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If
            End Select
        End With
    End Sub

    Private Sub dgvF_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvF
            ' Only leaving a cell on the last row that has an item adds a new line, so one
            ' trailing line is kept for entry.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRowF()
    End Sub

    Private Sub dgvF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Click, dgvF.Enter
        If Status <= 1 Then Exit Sub
        ' Only an empty grid in edit mode gets its first line, and only after BefDetail passes.
        If dgvF.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowF()
    End Sub

    Private Sub dgvF_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserDeletedRow
        ' A deleted line marks the asked products as changed.
        _IsFChange = True
    End Sub

    Private Sub DataAddRowF()
        ' Free lines are added only when the setup allows plans without a sales order and this
        ' entry has no SOID.
        If Not _PM.IsPPNoneSO Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        JS_sDataAddRow(_dtF)
        With _dtF.Rows(_dtF.Rows.Count - 1)
            ' The SO links and color start as empty strings rather than null.
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("FColorID") = ""
        End With
    End Sub

    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        ' The shared QtyCalc works on dgvM, keyed by MItemID.
        QtyCalc(dgvM, "MItemID", _ColName, _iRow)
    End Sub

    Private Sub btnCalcF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcF.Click
        ' Each click starts a new session id, so CalcP saves and reads only this run's rows. The
        ' asked products then count as unchanged, and the products to make as changed until CalcM
        ' runs.
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        CalcP()
        _IsFChange = False
        _IsPChange = True
        tabDetail.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' True when some product has no approved norm.
    ''' </summary>
    Private Function IsNoneBOM() As Boolean
        ' The norm check runs over dgvF using its item, color and size column names; any count of
        ' 1 or more means True.
        With New ALL.PM_BOMCheck
            .Grid = dgvF
            .FItemID = "FItemID" : .FColorID = "FColorID" : .FItemSize = "FItemSize"
            Return .Check() >= 1
        End With
    End Function

    Private Function IsOverSO() As Boolean
        ' The check is skipped unless the setup denies plans over the SO quantity. It passes both
        ' the master id and the current session id, and any returned row is listed as an error on
        ' the asked-products tab.
        If Not _PM.IsDenyPPOverSO Then Return False
        Dim _dt As DataTable = JS_fReturnDataTable("PM_spProductionPlanF_OverSO", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        If _dt.Rows.Count <= 0 Then Return False
        tabDetail.SelectedTabIndex = 0
        JS_sErrorList(_dt, "Anh/Chị không được lập Kế hoạch sản xuất với số lượng vượt quá số lượng Đơn hàng (SO)." & vbCrLf & _
                      "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng SO")
        Return True
    End Function

    ''' <summary>
    ''' A plan that orders already use (PM_spProductionPlan_Locked) can no longer be deleted.
    ''' </summary>
    Private Sub LockEditing()
        Dim _dt As DataTable = JS_fReturnDataTable("PM_spProductionPlan_Locked", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True)
        ' An empty result, or a first cell that is null or 0 or less, leaves the entry deletable.
        ' Otherwise an alert is shown and delete is disabled.
        If _dt.Rows.Count <= 0 OrElse JS_fIsNull(_dt.Rows(0)(0), 0) <= 0 Then Exit Sub
        JS_sShowAlert("Kế hoạch sản xuất này đã có Lệnh sản xuất." & vbCrLf & vbCrLf & _
                      "Anh/Chị KHÔNG THỂ XÓA được, SỬA thì bị HẠN CHẾ 1 số phần chi tiết", "Thông báo")
        JS_ActionBar1.DelEnable = False
    End Sub
#End Region

#Region "Stock allocation"
    ''' <summary>
    ''' Saves the products to make (item, color, size and the quantity _QtyCol) under RowID and reads from
    ''' _SP what each item has.
    ''' </summary>
    Private Function ItemQty(ByVal _QtyCol As String, ByVal _SP As String, ByVal _Names() As String, ByVal _Values() As Object) As DataTable
        Dim _List As New ALL.AP_ItemList
        With dgvP
            ' Each line with an item becomes one item-list row with blank account, store and
            ' location, zero volume, and the quantity from _QtyCol. Lines without an item are
            ' skipped.
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") Then Continue For
                _List.InvAcctID = "" : _List.StoreID = "" : _List.LocationID = ""
                _List.ItemID = CStr(.Item("FItemID", i).Value)
                _List.ColorID = CStr(.Item("FColorID", i).Value)
                _List.ItemSize = CInt(.Item("FItemSize", i).Value)
                _List.InvQty = CDec(.Item(_QtyCol, i).Value)
                _List.VolQty = 0
                _List.RowAdd()
            Next
        End With
        ' The list is saved under the session RowID before _SP is queried, so the procedure can
        ' read these rows for the same session.
        With _List
            .SessionID = RowID
            .iData = 1
            .Save()
        End With
        Return JS_fReturnDataTable(_SP, _Names, _Values, True)
    End Function

    ''' <summary>
    ''' Hands the quantity of each item of _dt (_AvailCol) out over its lines of _dtP in their order, into
    ''' _TargetCol, each line asking for its InvQtyRQ.
    ''' </summary>
    Private Sub AllocateP(ByVal _dt As DataTable, ByVal _AvailCol As String, ByVal _TargetCol As String)
        ' The target column is zeroed first, so lines whose item, color and size are missing from
        ' _dt end at 0 rather than keeping an old value.
        For Each _dr As DataRow In _dtP.Rows
            _dr(_TargetCol) = 0
        Next
        For Each r As DataRow In _dt.Rows
            ' A line matches a result row when item, color and size all match. Matching lines keep
            ' their table order, and _Got(i) is written to the i-th one.
            Dim _Rows = (From t In _dtP.AsEnumerable()
                         Where CStr(t("FItemID")) = CStr(r("ItemID")) AndAlso CStr(t("FColorID")) = CStr(r("ColorID")) AndAlso CInt(t("FItemSize")) = CInt(r("ItemSize"))
                         Select t).ToList()
            Dim _Got() As Decimal = Allocate(CDec(r(_AvailCol)), _Rows.Select(Function(t) CDec(t("InvQtyRQ"))).ToList())
            For i As Integer = 0 To _Rows.Count - 1
                _Rows(i)(_TargetCol) = _Got(i)
            Next
        Next
    End Sub

    Private Sub InvQtyAVP()
        ' An empty grid skips the query. Stock on hand for the branch comes back per item in
        ' InvQtyAV and is spread into InvQtyBA.
        If dgvP.RowCount <= 0 Then Exit Sub
        JS_ActionBar1.Wait(True)
        AllocateP(ItemQty("InvQtyRQ", "PM_spProductionPlanP_BA", New String() {"@SessionID", "@BranchID", "@PPMRowID"}, New Object() {RowID, cmbBranchID.Text, lblMRowID.Text}), "InvQtyAV", "InvQtyBA")
        For i As Integer = 0 To dgvP.RowCount - 1
            ' Each row's pairs are recomputed from the new BA value with the guard flag set, so
            ' the cell handler does not react.
            _IsCalculating = True
            QtyCalcP("InvQtyBA", i)
            _IsCalculating = False
        Next
        dgvP.Summary()
        JS_ActionBar1.Wait(False)
    End Sub

    Private Sub InvQtyRSP()
        ' The BA quantities just filled are saved and PM_spProductionPlanP_RS returns the reserved
        ' amount per item, so InvQtyAVP must run before this, as in CalcP. Row pairs are not
        ' recomputed here; CalcP and CalcM call QtyCalcP for InvQtyRS afterwards.
        If dgvP.RowCount <= 0 Then Exit Sub
        JS_ActionBar1.Wait(True)
        AllocateP(ItemQty("InvQtyBA", "PM_spProductionPlanP_RS", New String() {"@SessionID"}, New Object() {RowID}), "InvQtyRS", "InvQtyRS")
        dgvP.Summary()
        JS_ActionBar1.Wait(False)
    End Sub
#End Region

#Region "Combos"
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Each combo shows the name from its second column (index 1) in the text box beside it.
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub

    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub
#End Region

End Class
