Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.ALL

''' <summary>
''' Finished goods received from production (PF), on the pattern of the processing receipt
''' (OM_frmProcessingFinished), which works on the same PM_spProductionFinished procedures: the products
''' (F) and recovered scrap (S, the IsCost lines) taken from production orders, the materials used (M)
''' and the production statistics (E).
''' </summary>
Partial Public Class PM_frmProductionFinished
    Inherits Cyvotor.Libs.JS_Form

#Region "Grids"
    ''' <summary>
    ''' OpenListID chooses the list's no-search filter: "01" means today's documents, "02" the
    ''' setup's current period, and anything else "(G.DocumentID='')". The exception filter always
    ''' limits the list to this TransID, and for iPri above 1 also to documents the user created.
    ''' Quotes are doubled so the values stay inside their SQL literals.
    ''' </summary>
    Private Sub Grid()
        Dim _NoRow As String
        Select Case _AP.OpenListID
            Case "01" : _NoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
            Case "02" : _NoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
            Case Else : _NoRow = "(G.DocumentID='')"
        End Select
        ListGrid(dgvList, MenuID, _NoRow, "(G.TransID='" & Replace(TransID, "'", "''") & "')")
        If iPri > 1 Then dgvList.SQLException &= " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
    End Sub

    ''' <summary>
    ''' Columns come from MenuID &amp; _GridID, so dgvF and dgvS share the "F" layout. An empty
    ''' _iStore, as passed for dgvE, skips the store and account combo lists. The account list is
    ''' limited to IsInv=1.
    ''' </summary>
    Private Sub GridDetail(ByVal _Grid As JS_GridX, ByVal _GridID As String, ByVal _iStore As String)
        LineGrid(_Grid, MenuID & _GridID)
        If _iStore.Equals("") Then Exit Sub
        JS_sCFStoreList(CType(_Grid.Columns("StoreID"), JS_GridColComboEx), _iStore, False, True, True)
        JS_sCFAccountList(CType(_Grid.Columns("InvAcctID"), JS_GridColComboEx), "(IsInv=1)", True, True)
    End Sub

    ''' <summary>
    ''' The hidden labels carry MRowID, StampID, PMID and IRSMRowID of the current list row. A
    ''' change of lblMRowID is what drives loading the lines (lblMRowID_TextChanged). A null
    ''' DocumentDate shows, and is written back, as Today.
    ''' </summary>
    Private Sub Bind()
        lblPMID.DataBindings.Add(New Binding("Text", bds, "PMID", True))
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblIRSMRowID.DataBindings.Add(New Binding("Text", bds, "IRSMRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbFactoryID.DataBindings.Add(New Binding("Text", bds, "FactoryID", True))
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
        chkIsFixedCostF.DataBindings.Add(New Binding("Checked", bds, "IsFixedCostF", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsFixedCostM.DataBindings.Add(New Binding("Checked", bds, "IsFixedCostM", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    ''' <summary>
    ''' Status 1 means browsing a non-empty list and 0 means an empty one.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' _Trans, _Entry and _Stamp are created first because ButtonStatus, LockEntry and LoadDetail
    ''' use them. The combos are filled, the grids built and the first search run before Bind
    ''' attaches the header to bds. nudiData is kept within 0–2, and its LockedEdit is cleared when
    ''' the setup's IsDualBook is False.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        DataLoad.JS_sObjectList(cmbObjectID, 0, 2)
        JS_sCFFactoryList(cmbFactoryID, "", True)
        JS_sCFJobList(cmbJobID, "", True, True)
        JS_sCFCostList(cmbCostID, "", True, True)
        JS_sCFACode1List(cmbACode1ID, "", True, True)
        JS_sCFACode2List(cmbACode2ID, "", True, True)
        JS_sCFACode3List(cmbACode3ID, "", True, True)
        JS_sCFACode4List(cmbACode4ID, "", True, True)
        JS_sCFACode5List(cmbACode5ID, "", True, True)
        Grid()
        GridDetail(dgvF, "F", "(iStore IN (0,6,7))")
        GridDetail(dgvS, "F", "(iStore IN (0,6,7))")
        GridDetail(dgvM, "M", "(iStore IN (2))")
        GridDetail(dgvE, "E", "")
        JS_GridBarF.DataGrid = dgvF : JS_GridBarF.PKID = "RowID"
        JS_GridBarS.DataGrid = dgvS : JS_GridBarS.PKID = "RowID"
        JS_GridBarE.DataGrid = dgvE : JS_GridBarE.PKID = "RowID"
        dgvList.Find()
        Bind()
        ButtonStatus()
        nudiData.Minimum = 0
        nudiData.Maximum = 2
        If Not _AP.IsDualBook Then nudiData.LockedEdit = False
    End Sub

    ''' <summary>
    ''' On the first activation, each tab strip is stepped through its tabs and then back to the
    ''' first, and _ControlCreated stops this from repeating. Every activation then tries
    ''' OpenMRowID.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptGeneral.SelectedTabIndex = 1 : sptGeneral.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 3 : sptDetail.SelectedTabIndex = 2 : sptDetail.SelectedTabIndex = 1 : sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' OpenMRowID acts only when browsing and when MenuRun asks for a drill-down. Clearing
    ''' IsThrilldown stops later activations from searching again. The document filter is ANDed onto
    ''' SQLException, giving for example " WHERE (G.TransID='…') AND (G.MRowID='…')", and then the
    ''' detail tab is shown.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 OrElse MenuRun Is Nothing OrElse Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim _Where As String = dgvList.SQLException
        If _Where.Equals("") Then
            _Where = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            _Where = " WHERE " & _Where & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(_Where, "")
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' While adding or editing, the list tab cannot be selected. Selecting the detail tab while
    ''' browsing loads the current document's lines.
    ''' </summary>
    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Moving through the list changes this label through its binding. While browsing, the rights
    ''' are refreshed each time, but the lines are loaded only when the detail tab is showing; the
    ''' tab switch loads them otherwise. During add or edit, set-ups of the label are ignored.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The status button is added as a tab. Both its item click and its expand event go to one
    ''' handler, which reads the clicked item's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(CStr(sender.Tag))
    End Sub

    ''' <summary>
    ''' Each _Entry.Update(kind, value) pair is mirrored on screen only when it returns True. Kind 1
    ''' sets nudiApp, kind 2 sets the current list row's IsClosed, and kind 3 sets its IsLocked.
    ''' "AT" and "MSG" open their dialogs for the current document after switching to the detail
    ''' tab. LockEntry then recomputes edit and delete rights for the new state.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP" : If _Entry.Update(1, 2) Then nudiApp.Value = 2
            Case "RL" : If _Entry.Update(1, 1) Then nudiApp.Value = 1
            Case "CL" : If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                sptList.SelectedTabIndex = 1
                With New JS_frmFileEmbedList
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                sptList.SelectedTabIndex = 1
                With New UT_frmMessage
                    .MenuID = MenuID : .MenuAllow = MenuAllow : .MenuName = Me.Text
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' A receipt already posted on (iStatus above 0) can no longer be deleted, and is edited only by
    ''' who may release approvals.
    ''' </summary>
    Private Sub LockEntry()
        ' Mode and rights are handed to _Entry before EntryLoad. The iStatus and iApp it reads are
        ' copied to the header, and its CanDel and CanEdit set the bar's buttons.
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
        ' This rule runs after _Entry's results, so it overrides them.
        If nudiStatus.Value > 0 Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = CanEdit AndAlso CanRL
        End If
    End Sub
#End Region

#Region "List"
    ''' <summary>
    ''' The advanced-find filter is passed together with the search bar's filter, so the two are
    ''' applied at once.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' ListMenu reacts only to a right click on a DocumentID or ObjectID cell.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ListMenu(Me, dgvList, e, TransID, lblMRowID.Text, cldDocumentDate.Value)
    End Sub

    ''' <summary>
    ''' Clearing the label first means binding the new list changes its text even when the same
    ''' document is current, so lblMRowID_TextChanged runs. When FindList returns Nothing because
    ''' the branches could not be saved, the previous list stays in place. RowID serves as the
    ''' session.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim _dt As DataTable = FindList("PM_spProductionFinished_Find", RowID, _Where1, _Where2)
        If _dt Is Nothing Then Exit Sub
        _dtList = _dt
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' The three line tables are read by MRowID. The stamp is read now so that IsStampChanged can
    ''' compare it at save. _IsFChange is cleared because nothing has been edited yet.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtF = JS_fReturnDataTable("PM_spProductionFinishedF_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        LoadDetailF()
        _dtM = JS_fReturnDataTable("PM_spProductionFinishedM_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvM.DataSource = _dtM
        _dtE = JS_fReturnDataTable("PM_spProductionFinishedE_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvE.DataSource = _dtE
        JS_GridBarE.Data = _dtE
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        LockCell()
        _IsFChange = False
    End Sub

    ''' <summary>
    ''' Products on one tab, the recovered scrap (IsCost) on the other, both from _dtF.
    ''' </summary>
    Private Sub LoadDetailF()
        ' Both grid bars get the whole of _dtF. The two grids show DataViews filtered on IsCost
        ' over the same rows, so products and scrap are saved together from one table.
        JS_GridBarF.Data = _dtF
        JS_GridBarS.Data = _dtF
        dgvF.DataSource = (From r In _dtF Where CBool(r("IsCost")) = False Select r).AsDataView
        dgvS.DataSource = (From r In _dtF Where CBool(r("IsCost")) = True Select r).AsDataView
    End Sub

    ''' <summary>
    ''' Factor is read-only on a fixed-factor line or on a line whose two units are the same. In
    ''' those cases QtyPair derives the quantity from the factor, or sets the factor to 1.
    ''' </summary>
    Private Sub LockCell()
        For Each _Grid As JS_GridX In New JS_GridX() {dgvF, dgvS, dgvM}
            For i As Integer = 0 To _Grid.RowCount - 1
                _Grid.Item("Factor", i).ReadOnly = CBool(JS_fIsNull(_Grid.Item("IsFixedFactor", i).Value, False)) OrElse IsSameUM(_Grid, i)
            Next
        Next
    End Sub
#End Region

#Region "Lines"
    ''' <summary>
    ''' One handler serves the three line grids, and only while adding or editing. _IsCalculating
    ''' stops the cells written by the calculation from re-entering this handler. A quantity or
    ''' factor change runs QtyCalc, then CostCalc as if InvCost had changed. For example, InvQty 10
    ''' at InvCost 5 gives CostAmt 50, and with VolQty 20, VolCost becomes 2.5. Only dgvF changes
    ''' set _IsFChange.
    ''' </summary>
    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged, dgvS.CellValueChanged, dgvM.CellValueChanged
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        Dim _Grid As JS_GridX = sender
        With _Grid
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        If _ColName.EndsWith("Cost") OrElse _ColName.Equals("CostAmt") Then
                            CostCalc(_Grid, _ColName, e.RowIndex)
                        Else
                            QtyCalc(_Grid, If(_Grid Is dgvM, "MItemID", "FItemID"), _ColName, e.RowIndex)
                            CostCalc(_Grid, "InvCost", e.RowIndex)
                            If _Grid Is dgvF Then _IsFChange = True
                        End If
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Deleting a product line also means the materials must be recalculated before saving.
    ''' </summary>
    Private Sub dgvF_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserDeletedRow
        _IsFChange = True
    End Sub

    ''' <summary>
    ''' Output of a stage: amount from quantity and unit price, or the unit price from the amount.
    ''' </summary>
    Private Sub dgvE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvE.CellValueChanged
        ' The amount is rounded to a whole number with Decimal.Round, which sends midpoints to the
        ' even neighbour: 2.5 gives 2 and 3.5 gives 4. The unit price derived from the amount is
        ' not rounded, and it is 0 when InvQty is 0.
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvE
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                Case "InvQty", "InvUnit"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        .Item("Amount", e.RowIndex).Value = Decimal.Round(CDec(.Item("InvQty", e.RowIndex).Value * .Item("InvUnit", e.RowIndex).Value), 0)
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Amount"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        .Item("InvUnit", e.RowIndex).Value = If(.Item("InvQty", e.RowIndex).Value <> 0, .Item("Amount", e.RowIndex).Value / .Item("InvQty", e.RowIndex).Value, 0)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Store and accounts of the profile on lines taken from an order.
    ''' </summary>
    Private Sub ProfileLines()
        ' Every product and scrap line is recalculated as if its InvQty had changed, which
        ' refetches the item's factor and recomputes VolQty. The profile's StoreID1, AcctID1 and
        ' AcctID3 replace the line's values, and a line keeps its own value where the profile has
        ' none. _IsCalculating stays True so these writes don't trigger the cell handler. Lines
        ' without FItemID are dropped afterwards.
        For Each _Grid As JS_GridX In New JS_GridX() {dgvF, dgvS}
            For i As Integer = 0 To _Grid.RowCount - 1
                _IsCalculating = True
                QtyCalc(_Grid, "FItemID", "InvQty", i)
                _Grid.Item("StoreID", i).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), _Grid.Item("StoreID", i).Value)
                _Grid.Item("OffAcctID", i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID1"), _Grid.Item("OffAcctID", i).Value)
                _Grid.Item("ExpAcctID", i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), _Grid.Item("ExpAcctID", i).Value)
                _IsCalculating = False
            Next
        Next
        LockCell()
        JS_sDelNone(_dtF, "FItemID")
        sptDetail.SelectedTabIndex = 0
    End Sub

    ''' <summary>
    ''' The header is checked first. The dialog leaves the chosen orders under its RowID session,
    ''' and their lines are merged into _dtF while keeping local changes and ignoring extra columns.
    ''' lblPMID then takes that session ID.
    ''' </summary>
    Private Sub btnPM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPM.Click
        If Not BefDetail() Then Exit Sub
        With New OM.OM_frmProcessingFinishedOM
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrderTransID = "PM"
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _dtF.Merge(JS_fReturnDataTable("PM_spProductionFinishedF_PM", New String() {"@SessionID"}, New Object() {.RowID}, True), True, MissingSchemaAction.Ignore)
            lblPMID.Text = .RowID
        End With
        LoadDetailF()
        ProfileLines()
    End Sub

    ''' <summary>
    ''' A profile is required because ProfileLines copies its store and accounts. An order number or
    ''' barcode that returns no lines is rejected with the alert. When the order is found, its
    ''' ObjectID and MemoVN overwrite the header.
    ''' </summary>
    Private Sub btnPMID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPMID.Click
        If JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub
        With New JS_frmBarcodeRead
            .TransID = "PM"
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Dim _dt As DataTable = JS_fReturnDataTable("PM_spProductionFinishedF_PMID", New String() {"@PMID", "@TransID"}, New Object() {.EntryID, "PM"}, True)
            If _dt.Rows.Count <= 0 Then
                JS_sShowAlert("Anh/Chị nhập số LSX sai, hoặc LSX này Chưa Duyệt hoặc Đã Đóng.", "Thông báo")
                Exit Sub
            End If
            Dim _Order As DataTable = JS_fReturnDataTable("SELECT * FROM PM_tblProductionOrder WHERE ((DocumentID=@PMID) OR (Barcode=@PMID)) AND (TransID='PM')", _
                                                          New String() {"@PMID"}, New Object() {.EntryID}, False)
            If _Order.Rows.Count > 0 Then
                cmbObjectID.Text = JS_fIsNull(_Order.Rows(0)("ObjectID"), "")
                txtMemoVN.Text = JS_fIsNull(_Order.Rows(0)("MemoVN"), "")
            End If
            _dtF.Merge(_dt, True, MissingSchemaAction.Ignore)
            lblPMID.Text = .EntryID
        End With
        LoadDetailF()
        ProfileLines()
    End Sub

    ''' <summary>
    ''' A new session is opened and the product lines are staged under it (SaveF), and the material
    ''' calculation then works from that session. Its result replaces _dtM. Each material line gets
    ''' the profile's StoreID2 and AcctID2 where present. Clearing _IsFChange here is what lets
    ''' BefSave accept the products afterwards.
    ''' </summary>
    Private Sub btnCalcM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcM.Click
        _dtM.AcceptChanges()
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        If Not SaveF() Then Exit Sub
        _dtM = JS_fReturnDataTable("PM_spProductionFinishedM_Calc", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        dgvM.DataSource = _dtM
        For i As Integer = 0 To dgvM.RowCount - 1
            _IsCalculating = True
            QtyCalc(dgvM, "MItemID", "InvQty", i)
            dgvM.Item("StoreID", i).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID2"), dgvM.Item("StoreID", i).Value)
            dgvM.Item("OffAcctID", i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID2"), dgvM.Item("OffAcctID", i).Value)
            _IsCalculating = False
        Next
        LockCell()
        _IsFChange = False
        sptDetail.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Takes off the materials the orders have already issued (PM_spProductionFinishedM_Clear).
    ''' </summary>
    Private Sub mnuClearM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearM.Click
        ' The current materials are staged under a new session, and the procedure's result then
        ' replaces them on the grid.
        RowID = JS_NewID()
        If Not SaveM() Then Exit Sub
        _dtM = JS_fReturnDataTable("PM_spProductionFinishedM_Clear", New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        dgvM.DataSource = _dtM
        LockCell()
        sptDetail.SelectedTabIndex = 1
    End Sub

    Private Sub mnuDelZero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        JS_sDelZero(_dtF, "InvQty")
    End Sub

    ''' <summary>
    ''' _dtF's changes are accepted before the dialog works on it, and the dialog is told which
    ''' columns hold the item, colour and size. Only an OK marks the products changed, so the
    ''' materials must then be recalculated.
    ''' </summary>
    Private Sub btnAlloF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlloF.Click
        sptDetail.SelectedTabIndex = 0
        _dtF.AcceptChanges()
        With New AP_frmItemSum
            .MenuAllow = MenuAllow
            .ItemID = "FItemID" : .ItemName = "ItemName" : .ColorID = "FColorID" : .ItemSize = "FItemSize"
            .iStatus = Status
            .Data = _dtF
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End With
        _IsFChange = True
        dgvF.Summary()
    End Sub

    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        ' Tab 1 checks the stock of the materials (columns prefixed M); any other tab checks the
        ' products (prefix F).
        If sptDetail.SelectedTabIndex = 1 Then ItemBalance(dgvM, "M", RowID) Else ItemBalance(dgvF, "F", RowID)
    End Sub
#End Region

#Region "Header"
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString())
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString())
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        ' The status name comes from the "iPFStatus" system list.
        txtiStatusName.Text = JS_fSystemListGet("iPFStatus", nudiStatus.Value.ToString())
    End Sub
#End Region

#Region "Action bar"
    ''' <summary>
    ''' Status becomes 2 before lblMRowID gets the new ID, so lblMRowID_TextChanged exits and
    ''' LoadDetail is called explicitly at the end instead. The defaults are today's date, the
    ''' user's branch, iData 1 and iStatus 0. iApp is 1 when the transaction needs approval and 2
    ''' otherwise. The profile is cleared, then picked automatically when it is the only one.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblPMID.Text = "" : lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Rights are refreshed just before deleting, so a receipt that has been posted on cannot be
    ''' deleted.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    ''' <summary>
    ''' The number is read before the row goes, because removal moves the binding to another
    ''' document.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocumentID As String = txtDocumentID.Text
        If Not DeleteEntry("PM_spProductionFinished_Del", lblMRowID.Text, bds, _dtList) Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", _DocumentID, 0D)
        LockEdit()
    End Sub

    ''' <summary>
    ''' LockEntry can withdraw the edit right, so it is checked again here. The lines are reloaded
    ''' in edit mode, and iApp is reset from the transaction. When AP_DateLocked.Check fails, the
    ''' Else branch disables the date and moves focus to the branch.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        If AP_DateLocked.Check(cldDocumentDate.Value) Then cldDocumentDate.Focus() Else cldDocumentDate.Enabled = False : cmbBranchID.Focus()
    End Sub

    ''' <summary>
    ''' Or, rather than OrElse, runs all three checks so that each empty control is marked. This
    ''' check is also required before taking lines from orders or calculating materials.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtMemoVN, Status) Or JS_fErrorPro(cmbProfileID, Status) Or JS_fErrorPro(cmbBranchID, Status) Then
            sptGeneral.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            sptGeneral.SelectedTabIndex = 0
            Return False
        End If
        Return ControlRequire()
    End Function

    ''' <summary>
    ''' Lines without an item are removed and all three tables' changes are accepted; SaveTmp then
    ''' stages their rows again as added. dgvF counts only the product lines, so scrap alone does
    ''' not pass. _IsFChange blocks saving until materials are recalculated. The stamp is compared
    ''' only in edit mode.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        JS_sDelNone(_dtF, "FItemID") : JS_sDelNone(_dtM, "MItemID")
        _dtF.AcceptChanges() : _dtM.AcceptChanges() : _dtE.AcceptChanges()
        If dgvF.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        If _IsFChange Then
            JS_sErrShow("Dữ liệu phần sản phẩm đã thay đổi. Bạn cần tính toán lại lượng NVL đã sử dụng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 1 : Return False
        End If
        If Not JS_fCheckStoreAllow(dgvF, "StoreID") Then Return False
        If Not RequiredStoreM() Then sptDetail.SelectedTabIndex = 1 : Return False
        If Not JS_fCheckStoreAllow(dgvM, "StoreID") Then Return False
        If Status = 3 AndAlso IsStampChanged(_Stamp, lblMRowID.Text, lblStampID.Text) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The materials come from 8.Tính NVL with no store unless the profile has a Kho 2 (StoreID2): each line left
    ''' without one is marked, as the processing receipt's materials are (OM_frmProcessingFinished.RequiredCellM).
    ''' </summary>
    Private Function RequiredStoreM() As Boolean
        ' Every line is checked rather than stopping at the first, so each one missing a store is
        ' marked.
        Dim _Flag As Boolean = True
        dgvM.ErrorClear()
        For i As Integer = 0 To dgvM.RowCount - 1
            If JS_fIsNull(dgvM.Item("StoreID", i).Value, "").Equals("") Then dgvM.Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập." : _Flag = False
        Next
        Return _Flag
    End Function

    ''' <summary>
    ''' True (and the lines listed) when the staged lines (_SP) exceed what the orders allow.
    ''' </summary>
    Private Function IsOver(ByVal _SP As String, ByVal _Tab As Integer, ByVal _Msg As String) As Boolean
        ' The procedure compares the lines staged under RowID with the orders, and every row it
        ' returns is an excess that gets listed.
        Dim _dt As DataTable = JS_fReturnDataTable(_SP, New String() {"@MRowID", "@SessionID"}, New Object() {lblMRowID.Text, RowID}, True)
        If _dt.Rows.Count <= 0 Then Return False
        sptDetail.SelectedTabIndex = _Tab
        JS_sErrorList(_dt, _Msg)
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        Dim _Status As Byte = Status
        If Not BefSave() Then Exit Sub
        If Not SaveF() Then Exit Sub
        If _PM.IsDenyPFOverPM AndAlso IsOver("PM_spProductionFinishedF_OverPM", 0, "Số lượng sản phẩm nhập kho không được vượt quá số lượng sản phẩm của LSX.") Then Exit Sub
        If Not SaveM() Then Exit Sub
        If IsOver("PM_spProductionFinishedM_OverME", 1, "Số lượng NVL tiêu hao không được vượt quá số lượng NVL đã xuất cho LSX.") Then Exit Sub
        If Not SaveE() Then Exit Sub
        If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        If _Trans.IsMsg Then ButtonStatus("MSG")
    End Sub

    Private Function Save() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionFinished_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@FactoryID", cmbFactoryID.Text)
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
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text)
                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                .Parameters.AddWithValue("@IsFixedCostF", chkIsFixedCostF.Checked)
                .Parameters.AddWithValue("@IsFixedCostM", chkIsFixedCostM.Checked)
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            bds.EndEdit()
            Return True
        Catch ex As Exception
            Try : tran.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Pending cell edits are committed in both grids, because both show rows of _dtF. The column
    ''' names are also the parameter names.
    ''' </summary>
    Private Function SaveF() As Boolean
        dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit) : dgvS.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtF, "PM_spProductionFinishedFTmp_Save", New String() {"SOMRowID", "PPMRowID", "PMMRowID", "PMFRowID", "PMID", "FItemID", "FColorID", "FItemSize", _
            "StoreID", "LocationID", "Factor", "InvQty", "VolQty", "PkgQty", "InvCost", "VolCost", "CostAmt", "ExpAcctID", "InvAcctID", "OffAcctID", _
            "IsScrap", "IsWrap", "Remarks"}, RowID)
    End Function

    Private Function SaveM() As Boolean
        dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtM, "PM_spProductionFinishedMTmp_Save", New String() {"SOMRowID", "PPMRowID", "PMMRowID", "PMFRowID", "PFFRowID", "MItemID", "MColorID", "MItemSize", _
            "StoreID", "LocationID", "Factor", "InvQty", "VolQty", "PkgQty", "InvCost", "VolCost", "CostAmt", "InvAcctID", "OffAcctID", "IsWrap", "Remarks"}, RowID)
    End Function

    ''' <summary>
    ''' Stage lines without a StageID are dropped before staging.
    ''' </summary>
    Private Function SaveE() As Boolean
        dgvE.CommitEdit(DataGridViewDataErrorContexts.Commit)
        JS_sDelNone(_dtE, "StageID")
        Return SaveTmp(_dtE, "PM_spProductionFinishedETmp_Save", New String() {"StageID", "EmployeeID", "MachineID", "InvQty", "InvUnit", "Amount", "Remarks"}, RowID)
    End Function

    ''' <summary>
    ''' RejectChanges restores the header values or drops an unsaved added row, and the lines are
    ''' read again.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The setup and transaction are reread on every mode change. Taking orders, calculating
    ''' materials and the two menus are enabled only when CloseButton is False and iStatus is 0.
    ''' btnID follows CanEdit when browsing, is on when adding and off when editing. The number box
    ''' is disabled for automatic numbering and in edit mode.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then sptList.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvF.AllowUserToAddRows = False
        btnCalcM.Enabled = Not CloseButton AndAlso nudiStatus.Value = 0
        btnPM.Enabled = btnCalcM.Enabled
        btnPMID.Enabled = btnCalcM.Enabled
        mnuDelZero.Enabled = btnCalcM.Enabled
        mnuClearM.Enabled = btnCalcM.Enabled
        btnAlloF.Enabled = Status <> 0 AndAlso btnCalcM.Enabled
        btnAlloM.Enabled = Status <> 0 AndAlso btnCalcM.Enabled
        JS_GridBarF.Enabled = Status > 1
        JS_GridBarS.Enabled = Status > 1
        JS_GridBarE.Enabled = Status > 1
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    ''' <summary>
    ''' On the detail tab, only the current document is printed. On the list, each selected
    ''' DocumentID cell adds its row's document, so several can print at once, and cells in other
    ''' columns are ignored.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _DL As New AP_DocumentList
        _DL.SessionID = RowID
        If sptList.SelectedTabIndex = 1 Then
            _DL.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then _DL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If
        _DL.Save()
        Dim _Print As New JS_MenuRun
        With _Print
            .MenuID = TransID
            .SessionID = _DL.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Print)
    End Sub

    ''' <summary>
    ''' While browsing, this changes a saved number; while adding or editing, it fetches the
    ''' automatic one.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then ChangeID(Me, lblMRowID.Text, txtDocumentID) Else AutoID()
    End Sub

    Private Function AutoID() As Boolean
        ' nudiData's value becomes the _iData that picks the numbering series.
        Return PM_Entry.AutoID(Me, _Trans, txtDocumentID, cmbBranchID.Text, cmbObjectID.Text, cldDocumentDate.Value, nudiData.Value)
    End Function
#End Region

End Class
