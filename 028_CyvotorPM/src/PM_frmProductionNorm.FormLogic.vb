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
''' The norms' list, grids, bindings, start-up, lines, save and print on the PM_spProductionNorm
''' procedures: a norm (product, color, size) holds its materials, recoverable scrap and the stages' work
''' (PM_spProductionNormMaterial/Scrap/Cost); the tree shows the product's norm down to its parts.
''' </summary>
Partial Public Class PM_frmProductionNorm
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>Set while a tree click moves the list, so the tree keeps its root.</summary>
    Private _IsTreeMove As Boolean = False

#Region "Grids"
    ''' <summary>
    ''' Runs once from Me_Load, before the list is first filled.
    ''' </summary>
    Private Sub Grid()
        ListGrid(dgvList, MenuID, "", "")
    End Sub


    ''' <summary>
    ''' Each control is bound to bds, so moving bds to another norm changes lblMRowID.Text, and that
    ''' raises lblMRowID_TextChanged, which loads the lines and the tree.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        txtFItemID.DataBindings.Add(New Binding("Text", bds, "FItemID", True))
        txtFItemName.DataBindings.Add(New Binding("Text", bds, "ItemName", True))
        cmbFColorID.DataBindings.Add(New Binding("Text", bds, "FColorID", True))
        ' A DBNull field shows as zero instead of failing to convert. For example, a row added by
        ' JS_ActionBar1_AddClick gets no FItemSize or ScrapPer copied, so both show 0.
        nudFItemSize.DataBindings.Add(New Binding("Value", bds, "FItemSize", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        txtInvUMID.DataBindings.Add(New Binding("Text", bds, "InvUMID", True))
        txtVolUMID.DataBindings.Add(New Binding("Text", bds, "VolUMID", True))
        nudFactor1.DataBindings.Add(New Binding("Value", bds, "Factor1", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        nudFactor2.DataBindings.Add(New Binding("Value", bds, "Factor2", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        nudScrapPer.DataBindings.Add(New Binding("Value", bds, "ScrapPer", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        ' A DBNull flag shows as unchecked, and an unset box writes False back.
        chkIsFGood.DataBindings.Add(New Binding("Checked", bds, "IsFGood", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsColor.DataBindings.Add(New Binding("Checked", bds, "IsColor", True) With {.NullValue = False, .DataSourceNullValue = False})
        chkIsSize.DataBindings.Add(New Binding("Checked", bds, "IsSize", True) With {.NullValue = False, .DataSourceNullValue = False})
        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        txtRemarks.DataBindings.Add(New Binding("Text", bds, "Remarks", True))
    End Sub

    ''' <summary>
    ''' An empty list leaves the action bar at Status 0 and a filled one at Status 1. It is called
    ''' after Find, delete, save and undo to return to browsing.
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
    ''' _Entry is created before ButtonStatus hands it to the status button. Each line grid is laid
    ''' out by LineGrid before its combo columns are looked up by name and filled.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        JS_sAPSystemList(cmbiApp, "iApp", "")
        JS_sCFColorList(cmbFColorID, "", True)
        IniTree()
        Grid()
        LineGrid(dgvMaterial, MenuID & "M")
        JS_sItemList(CType(dgvMaterial.Columns("MItemID"), JS_GridColComboEx), 5)
        JS_sCFColorList(CType(dgvMaterial.Columns("MColorID"), JS_GridColComboEx), "", True)
        LineGrid(dgvScrap, MenuID & "S")
        JS_sItemList(CType(dgvScrap.Columns("FItemID"), JS_GridColComboEx), 9)
        LineGrid(dgvCost, MenuID & "C")
        JS_sCFStageList(CType(dgvCost.Columns("StageID"), JS_GridColComboEx), "", True)
        ' The bar adds and removes rows of the cost grid only. LoadDetail gives it _dtCost each
        ' time the lines are reloaded.
        JS_GridBar1.DataGrid = dgvCost
        JS_GridBar1.PKID = "RowID"
        Bind()
        dgvList.Find()
        ButtonStatus()
    End Sub

    ''' <summary>
    ''' Walking every tab once and returning to tab 0 happens only on the first activation, while
    ''' _ControlCreated is still false.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptM.SelectedTabIndex = 2 : sptM.SelectedTabIndex = 1 : sptM.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' Runs on every activation, so a drill-down request reaches a form that is already open.
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' A drill-down (MenuAll.JS_OpenPN) opens the norm MenuRun.RowID.
    ''' </summary>
    Private Sub OpenMRowID()
        ' Nothing happens while adding or editing or when no drill-down is pending. The flag is
        ' cleared first, so later activations do not repeat the search.
        If Status > 1 OrElse MenuRun Is Nothing OrElse Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        ' Doubling each quote keeps the key inside the string literal of the WHERE clause, e.g.
        ' A'B becomes A''B.
        Find(" WHERE (P.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')", "")
        ' Switching to the detail tab raises sptList_SelectedTabChanged, which shows the found
        ' norm.
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While adding or editing, the list tab cannot be chosen and the detail tab is forced
        ' back. The re-raised event then skips ShowNorm because Status is above 1.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 AndAlso Status <= 1 Then ShowNorm()
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' While adding or editing, JS_ActionBar1_AddClick and JS_ActionBar1_EditClick set the key
        ' themselves, so this handler stays out.
        If Status > 1 Then Exit Sub
        ' Rights are reloaded on every move, but the lines are loaded only when the detail tab is
        ' showing.
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        ' A move made from the tree reloads only the lines. Any other move also rebuilds the tree
        ' from the new norm.
        If _IsTreeMove Then LoadDetail(lblMRowID.Text) Else ShowNorm()
    End Sub

    ''' <summary>
    ''' The current norm's tree and lines.
    ''' </summary>
    Private Sub ShowNorm()
        ' The tree is built before the lines are loaded.
        ParentNode(lblMRowID.Text)
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The status button sits as a tab on sptList. Both of its events go to one handler, which
    ''' branches on the sender's Tag.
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
        ' The first argument selects what changes: 1 goes with iApp, 2 with IsClosed and 3 with
        ' IsLocked, as the follow-up assignments show. The combo or list cell is changed only when
        ' Update returns True.
        Select Case CStr(sender.Tag)
            Case "AP" : If _Entry.Update(1, 2) Then cmbiApp.SelectedValue = 2
            Case "RL" : If _Entry.Update(1, 1) Then cmbiApp.SelectedValue = 1
            Case "CL" : If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
        End Select
        ' Rights are reloaded after any status change, so the delete and edit buttons match the
        ' new state.
        LockEntry()
    End Sub

    ''' <summary>
    ''' _Entry receives the current action status and menu rights, then loads the entry of the shown
    ''' key. Its approval state and its delete and edit permissions are then copied onto the form
    ''' and the action bar.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiApp.SelectedValue = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        ' Shows the second column of the selected approval state as its name.
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New ALL.JS_frmAdvFind
            .SearchID = MenuID
            ' The list's own filter is passed first and the dialog's filter second; a cancelled
            ' dialog leaves the list unchanged.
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
    ''' A right click on the product opens its report menu (PN).
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Reacts only to a right click on a real cell of the FItemID column.
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        If Not dgvList.Columns(e.ColumnIndex).Name.Equals("FItemID") Then Exit Sub
        Dim _Menu As New JS_MenuRun
        With _Menu
            .ModuleID = "PM" : .MenuID = "PN"
            ' RowID is taken from the current norm, while EntryID is taken from the clicked row.
            .RowID = lblMRowID.Text
            .EntryID = dgvList.Item("FItemID", e.RowIndex).Value
            .CanPrt = CanPrt
            .Position = MousePosition
        End With
        ALL.MenuAll.JS_MenuFR(_Menu)
    End Sub

    ''' <summary>
    ''' Norms not yet approved (iApp below 2) are shown pink.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        With dgvList
            If .RowCount <= 0 OrElse Not .Columns.Contains("iApp") Then Exit Sub
            ' JS_fIsNull turns a null iApp into 0, so it also paints pink. For example, iApp 1 is
            ' pink and 2 is white.
            .Rows(e.RowIndex).DefaultCellStyle.BackColor = If(JS_fIsNull(.Item("iApp", e.RowIndex).Value, 0) < 2, Color.LightPink, Color.White)
        End With
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' Clearing the key first means the bound value that follows raises TextChanged even when
        ' it equals the previous norm's key.
        lblMRowID.Text = ""
        ' RowID is passed to FindList as the session of this search.
        Dim _dt As DataTable = FindList("PM_spProductionNorm_Find", RowID, _Where1, _Where2)
        ' When the search returns no table, the old list stays but the key remains empty.
        If _dt Is Nothing Then Exit Sub
        _dtList = _dt
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' The materials, scrap and stages of the norm _MRowID. While adding or editing (a copy from another
    ''' norm) the lines get new RowIDs, so they are saved as this norm's own.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtMaterial = JS_fReturnDataTable("PM_spProductionNormMaterial_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        _dtScrap = JS_fReturnDataTable("PM_spProductionNormScrap_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        _dtCost = JS_fReturnDataTable("PM_spProductionNormCost_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        ' The copy happens only while adding or editing.
        If Status > 1 Then
            JS_sDataCopy(_dtMaterial, "RowID") : JS_sDataCopy(_dtScrap, "RowID") : JS_sDataCopy(_dtCost, "RowID")
        End If
        dgvMaterial.DataSource = _dtMaterial
        dgvScrap.DataSource = _dtScrap
        dgvCost.DataSource = _dtCost
        JS_GridBar1.Data = _dtCost
        For i As Integer = 0 To dgvMaterial.RowCount - 1
            ' Factor is locked when the material has a fixed factor or when IsSameUM holds for
            ' that row. A null IsFixedFactor counts as not fixed.
            dgvMaterial.Item("Factor", i).ReadOnly = CBool(JS_fIsNull(dgvMaterial.Item("IsFixedFactor", i).Value, False)) OrElse IsSameUM(dgvMaterial, i)
        Next
        ' The stamp is read only while browsing, so during an edit lblStampID keeps the value from
        ' before editing began. The save step then compares that value through IsStampChanged.
        If Status <= 1 Then
            _Stamp.MRowID = lblMRowID.Text
            lblStampID.Text = _Stamp.StampGet()
        End If
    End Sub

    ''' <summary>
    ''' A node of the tree: the list moves to that part's norm (searched for when the list does not hold
    ''' it) and its lines show; the tree keeps its root.
    ''' </summary>
    Private Sub LoadMaster(ByVal _MRowID As String, ByVal _FItemID As String, ByVal _FColorID As String, ByVal _FItemSize As Integer)
        ' Tree navigation is ignored while adding or editing.
        If Status > 1 Then Exit Sub
        ' The norm is searched only in the current find result. A part whose norm was not found by
        ' the last search raises the alert and leaves the list where it is.
        Dim _Index As Integer = JS_fFindInTable(_dtList, "MRowID", _MRowID)
        If _Index < 0 Then
            JS_sShowAlert("Định mức của " & _FItemID & " " & _FColorID & " " & _FItemSize & " không có trong danh sách đang tìm.", "Thông báo")
            Exit Sub
        End If
        ' Setting Position pushes the new key into lblMRowID while the flag is set, so its
        ' TextChanged handler loads only the lines. The flag is cleared right after.
        _IsTreeMove = True
        bds.Position = _Index
        _IsTreeMove = False
    End Sub
#End Region

#Region "Lines"
    Private Sub dgvMaterial_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaterial.CellValueChanged
        ' Header cells and browsing mode are ignored, so loading data into the grid runs no
        ' calculation.
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvMaterial
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "MItemID"
                    Dim _Col As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' Without a selected combo row, nothing is copied into the line.
                    If _Col.SelectedIndex < 0 Then Exit Select
                    ' The line takes the item's name, units, color and size flags and factor from
                    ' the combo's selected row.
                    For Each _Name As String In New String() {"ItemName", "InvUMID", "VolUMID", "IsColor", "IsSize", "IsFixedFactor", "Factor"}
                        .Item(_Name, e.RowIndex).Value = _Col.ColValue(_Name)
                    Next
                    ' The lock is recomputed here because the item, and with it IsFixedFactor and
                    ' the units, has just changed.
                    .Item("Factor", e.RowIndex).ReadOnly = CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUM(dgvMaterial, e.RowIndex)
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "AmtCost"
                    ' QtyCalc and AmtCalcM write other cells of the same row, which raise this
                    ' event again. The flag stops that nested call, and Finally clears it even
                    ' when a calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _ColName
                            ' A quantity change recalculates the quantities first, then the cost
                            ' from InvCost. A cost change recalculates only from the cost that was
                            ' edited.
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalc(dgvMaterial, "MItemID", _ColName, e.RowIndex)
                                AmtCalcM("InvCost", e.RowIndex)
                            Case Else
                                AmtCalcM(_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The unit costs that follow from the material's amount after _ColName was set.
    ''' </summary>
    Private Sub UnitCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvMaterial
            ' The column just set is left alone, and the other unit cost is AmtCost divided by its
            ' quantity. A zero quantity gives 0 instead of a division error. For example, AmtCost
            ' 120 with VolQty 40 and InvQty 0 gives VolCost 3 and InvCost 0.
            If Not _ColName.Equals("VolCost") Then
                .Item("VolCost", _iRow).Value = If(.Item("VolQty", _iRow).Value <> 0, .Item("AmtCost", _iRow).Value / .Item("VolQty", _iRow).Value, 0)
            End If
            If Not _ColName.Equals("InvCost") Then
                .Item("InvCost", _iRow).Value = If(.Item("InvQty", _iRow).Value <> 0, .Item("AmtCost", _iRow).Value / .Item("InvQty", _iRow).Value, 0)
            End If
        End With
    End Sub

    Private Sub dgvMaterial_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMaterial.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvMaterial
            ' Only the last row counts. Once it has an item, a blank row is appended, so there is
            ' always an empty line to type into.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("MItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRowM()
    End Sub

    Private Sub dgvMaterial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMaterial.Click, dgvMaterial.Enter
        If Status <= 1 Then Exit Sub
        ' Acts only on an empty grid, and only after the header passes BefDetail, to start the
        ' first line.
        If dgvMaterial.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowM()
    End Sub

    Private Sub DataAddRowM()
        JS_sDataAddRow(_dtMaterial)
        ' The new line's color starts as an empty string instead of DBNull.
        _dtMaterial.Rows(_dtMaterial.Rows.Count - 1)("MColorID") = ""
    End Sub

    Private Sub DataAddRowS()
        JS_sDataAddRow(_dtScrap)
        _dtScrap.Rows(_dtScrap.Rows.Count - 1)("FColorID") = ""
    End Sub

    Private Sub DataAddRowC()
        JS_sDataAddRow(_dtCost)
    End Sub
#End Region

#Region "Action bar"
    Private Function BefDetail() As Boolean
        ' Or, not OrElse, evaluates both checks, so each control gets its own error mark. On
        ' failure the first detail tab is shown.
        AP_Err.Clear()
        If JS_fErrorPro(txtFItemID, Status) Or JS_fErrorPro(txtMemoVN, Status) Then
            sptDetail.SelectedTabIndex = 0
            Return False
        End If
        Return ControlRequire()
    End Function

    ''' <summary>
    ''' A new norm is the current product's in another color or size.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Only product-level fields are copied. Color, size, factors, scrap rate and notes start
        ' empty or zero for the user to fill.
        If bds.Current Is Nothing Then Exit Sub
        Dim _From As DataRow = CType(bds.Current, DataRowView).Row
        Dim _New As DataRow = _dtList.NewRow
        For Each _Name As String In New String() {"FItemID", "ItemName", "InvUMID", "VolUMID", "Factor1", "Factor2", "IsFGood", "IsColor", "IsSize"}
            If _dtList.Columns.Contains(_Name) Then _New(_Name) = _From(_Name)
        Next
        _dtList.Rows.Add(_New)
        ' The position is found in the binding's view, not the table, because the list may be
        ' sorted.
        bds.Position = Libs.JS_fViewIndex(bds, _New)
        ' Status is set to 2 before the new key is written. lblMRowID_TextChanged then exits
        ' early, and this method loads the lines itself.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        ' The new norm starts at 1 when the transaction type needs approval, otherwise at 2.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        sptList.SelectedTabIndex = 1
        ' The tree is cleared because the new norm is not in any tree yet.
        tvPN.Nodes.Clear()
        LoadDetail(lblMRowID.Text)
        cmbFColorID.Focus()
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Rights are reloaded just before deleting, so the check uses the entry's current state.
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The product ID is read before the delete, because removing the row moves bds and rebinds
        ' the text box.
        Dim _FItemID As String = txtFItemID.Text
        If Not DeleteEntry("PM_spProductionNorm_Del", lblMRowID.Text, bds, _dtList) Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", _FItemID, 0D)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        ' Rights are reloaded first, and EditEnable is read right after.
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        ' A product listed without a norm takes its first under a key of its own.
        If lblMRowID.Text.Equals("") Then lblMRowID.Text = JS_NewID()
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        txtMemoVN.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Each save uses a new session ID. The three temporary line saves and Save all pass it, so
        ' the lines and header are tied to the same @SessionID.
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        ' Committing pending cell edits puts the last typed value into the tables before they are
        ' filtered and saved.
        dgvMaterial.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvScrap.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvCost.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Lines without an item or stage, such as the blank row added by DataAddRowM, are dropped.
        ' Materials are required, while scrap and cost may end up empty.
        JS_sDelNone(_dtMaterial, "MItemID") : JS_sDelNone(_dtScrap, "FItemID") : JS_sDelNone(_dtCost, "StageID")
        If dgvMaterial.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết nguyên vật liệu.", "Thông báo lỗi ...")
            sptM.SelectedTabIndex = 0 : Exit Sub
        End If
        ' Only an edit checks the stamp, comparing the value read when the norm was last shown.
        If Status = 3 AndAlso IsStampChanged(_Stamp, lblMRowID.Text, lblStampID.Text) Then Exit Sub
        If Not SaveTmp(_dtMaterial, "PM_spProductionNormMaterialTmp_Save", New String() {"MItemID", "MColorID", "MItemSize", "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "AmtCost"}, RowID) Then Exit Sub
        If Not SaveTmp(_dtScrap, "PM_spProductionNormScrapTmp_Save", New String() {"FItemID", "FColorID", "FItemSize", "InvQty"}, RowID) Then Exit Sub
        If Not SaveTmp(_dtCost, "PM_spProductionNormCostTmp_Save", New String() {"StageID", "InvQty", "InvUnit", "Amount"}, RowID) Then Exit Sub
        ' The status is kept before Save, because LockEdit then sets it back to 0 or 1 and the
        ' audit log needs to know whether this was an add or an edit.
        Dim _Status As Byte = Status
        If Not Save() Then Exit Sub
        LockEdit()
        ShowNorm()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtFItemID.Text, 0D)
    End Sub

    Private Function Save() As Boolean
        Dim cmd As New SqlCommand
        ' Only the header procedure runs inside this transaction; the lines were already written
        ' by SaveTmp under the same session.
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionNorm_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@FItemID", txtFItemID.Text)
                .Parameters.AddWithValue("@FColorID", cmbFColorID.Text)
                .Parameters.AddWithValue("@FItemSize", nudFItemSize.Value)
                .Parameters.AddWithValue("@Factor1", nudFactor1.Value)
                .Parameters.AddWithValue("@Factor2", nudFactor2.Value)
                .Parameters.AddWithValue("@ScrapPer", nudScrapPer.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            ' After the commit, the list row takes the saved key. This covers a product listed
            ' without a norm that received a new key in JS_ActionBar1_EditClick.
            CType(bds.Current, DataRowView)("MRowID") = lblMRowID.Text
            bds.EndEdit()
            Return True
        Catch ex As Exception
            ' If Open or BeginTransaction failed, tran is still Nothing, and the inner Try
            ' swallows the error from Rollback so the original message is shown.
            Try : tran.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges removes a row added by JS_ActionBar1_AddClick and restores edited header
        ' fields. ShowNorm then reloads the lines and tree from the database.
        _dtList.RejectChanges() : LockEdit() : ShowNorm()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Setup and transaction settings are reloaded on each status change.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then sptList.SelectedTabIndex = 1
        ' The list and tree are usable only while CloseButton is True, and copy and the related
        ' button only while it is False.
        dgvList.Enabled = CloseButton
        tvPN.Enabled = CloseButton
        ' Color and size can be changed only when adding, so an edit keeps the norm's product,
        ' color and size.
        cmbFColorID.Enabled = Status = 2
        nudFItemSize.Enabled = Status = 2
        btnCopy.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton
        btniApp.Enabled = CloseButton AndAlso Status = 1
        JS_GridBar1.Enabled = Status > 1
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Prints the norm under the shown key.
        PrintEntry(Me, lblMRowID.Text)
    End Sub
#End Region

End Class
