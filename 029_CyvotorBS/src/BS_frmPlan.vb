Imports Cyvotor.Libs

''' <summary>
''' KPI plans through BS_clsPlan: the plans found (BS_spPlan_Find) on the left, the current plan's
''' fields, its groups and weights (BS_clsPlanGrp), its indicators with weight, target mark and value
''' (BS_clsPlanKPI) and the objects it applies to (BS_clsPlanObj). Saving stages the three lists under
''' one SessionID and BS_spPlan_Save(@SessionID) stores the plan with them.
''' </summary>
Public Class BS_frmPlan
    ''' <summary>
    ''' Plan headers, one row per plan keyed by MRowID.
    ''' </summary>
    Private _Plan As New BS_clsPlan
    ''' <summary>
    ''' The three detail lists each load by the current plan's MRowID and save under the shared
    ''' SessionID.
    ''' </summary>
    Private _Grp As New BS_clsPlanGrp
    Private _KPI As New BS_clsPlanKPI
    Private _Obj As New BS_clsPlanObj

    Private Sub Grid()
        Dim dgcList As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
        End With
        ' Each detail grid has its own column layout under MenuID plus a one-letter suffix.
        Dim dgcGrp As New JS_GridCol(MenuID & "G", dgvGrp)
        Dim dgcKPI As New JS_GridCol(MenuID & "K", dgvKPI)
        Dim dgcObj As New JS_GridCol(MenuID & "O", dgvObj)
        ' The group and indicator combo columns list only unlocked entries; GroupID and KPIID are
        ' their stored values.
        ListLoad(dgvGrp.Columns("GroupID"), "GroupID", "SELECT GroupID, GroupName FROM BS_tblGroupList WHERE (IsLocked=0) ORDER BY iRow")
        ListLoad(dgvKPI.Columns("KPIID"), "KPIID", "SELECT KPIID, KPIName, GroupID, UMName FROM BS_tblKPIList WHERE (IsLocked=0) ORDER BY KPIID")
    End Sub
    ''' <summary>
    ''' Fills a combo column of a detail grid; a layout without that column is left as it is.
    ''' </summary>
    Private Sub ListLoad(ByVal _Col As Object, ByVal _ValueMember As String, ByVal _SQL As String)
        ' A missing column, Nothing, also fails this test, so the call does nothing.
        If Not TypeOf _Col Is JS_GridColComboEx Then Exit Sub
        With CType(_Col, JS_GridColComboEx)
            .ColumnShow = 2
            .SQLValueMember = _ValueMember
            .SQLSource = _SQL
            .DataLoad()
        End With
    End Sub
    Private Sub Bind()
        cldDocumentDate.DataBindings.Add(New Binding("Value", _Plan.BindSource, "DocumentDate", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", _Plan.BindSource, "BranchID", True))
        cmbMQHY.DataBindings.Add(New Binding("Text", _Plan.BindSource, "MQHY", True))
        txtMQHYID.DataBindings.Add(New Binding("Text", _Plan.BindSource, "MQHYID", True))
        cmbApplyID.DataBindings.Add(New Binding("Text", _Plan.BindSource, "ApplyID", True))
        chkIsClosed.DataBindings.Add(New Binding("Checked", _Plan.BindSource, "IsClosed", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _Plan.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _Plan.BindSource, "MemoEG", True))
    End Sub
    ''' <summary>
    ''' Gives "" when there is no current plan or its MRowID is null, so DetailLoad then loads lists
    ''' for an empty key.
    ''' </summary>
    Private ReadOnly Property MRowID() As String
        Get
            If _Plan.BindSource.Current Is Nothing Then Return ""
            Return Funs.JS_fIsNull(CType(_Plan.BindSource.Current, DataRowView)("MRowID"), "")
        End Get
    End Property
    Private Sub LockEdit()
        If _Plan.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Details are reloaded before LockEdit so they match the plan now current.
    ''' </summary>
    Private Sub ShowList()
        JS_ActionBar1.BindingBar = _Plan.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _Plan.BindSource
        DetailLoad()
        LockEdit()
    End Sub
    Private Sub DetailLoad()
        ' Each list is reloaded for the current plan and rebound to its grid.
        _Grp.MRowID = MRowID : _Grp.DataLoad() : dgvGrp.DataSource = _Grp.DataList
        _KPI.MRowID = MRowID : _KPI.DataLoad() : dgvKPI.DataSource = _KPI.DataList
        ' The object list also takes cmbApplyID's text, which is bound to the current plan, so its
        ' objects depend on what that plan applies to.
        _Obj.MRowID = MRowID : _Obj.DataLoad(cmbApplyID.Text) : dgvObj.DataSource = _Obj.DataList
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Plan.MenuAllow = MenuAllow
        ' The handler is attached before the first load so every later move between plans reloads
        ' its lines.
        AddHandler _Plan.BindSource.CurrentChanged, AddressOf BindSource_CurrentChanged
        ' The combos are filled before Bind so the bound text finds its items.
        ComboAP.JS_sAPBranchList(cmbBranchID)
        ComboAP.JS_sAPSystemList(cmbMQHY, "MQHY")
        ComboAP.JS_sAPSystemList(cmbApplyID, "ApplyID")
        Grid()
        _Plan.DataLoad("")
        Bind()
        ShowList()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _Plan.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    Private Sub BindSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only when viewing (Status 0 or 1); during add or edit a move of the current row leaves
        ' the edited lines in place.
        If Me.Status < 2 Then DetailLoad()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new plan gets a fresh MRowID, today's date, the current branch, and is neither
        ' locked nor closed.
        Dim _Row As DataRow = _Plan.DataList.NewRow()
        _Row("MRowID") = Funs.JS_NewID()
        _Row("DocumentDate") = Today
        _Row("BranchID") = Common.JS_BranchID
        _Row("IsLocked") = False
        _Row("IsClosed") = False
        _Plan.DataList.Rows.Add(_Row)
        ' Setting the position fires CurrentChanged while Status is still below 2, and Status
        ' becomes 2 only afterwards, so later moves no longer reload the lines.
        _Plan.BindSource.Position = Libs.JS_fViewIndex(_Plan.BindSource, _Row)
        ' The new plan has no lines yet, so its empty lists are loaded before editing starts.
        DetailLoad()
        JS_ActionBar1.Status = 2
        cldDocumentDate.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position and MRowID are taken before DataDel; on success the row is removed and the
        ' lines of the new current plan are loaded.
        Dim iRow As Integer = _Plan.BindSource.Position
        _Plan.MRowID = MRowID
        If _Plan.DataDel() Then
            _Plan.BindSource.RemoveAt(iRow)
            DetailLoad()
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", _Plan.MRowID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' A closed plan is kept as it is.
        If chkIsClosed.Checked Then Exit Sub
        JS_ActionBar1.Status = 3
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' OrElse stops at the first empty required header field.
        If Funs.JS_fErrorPro(cldDocumentDate, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbBranchID, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbMQHY, Status, "") OrElse _
           Funs.JS_fErrorPro(txtMQHYID, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbApplyID, Status, "") Then Return False
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Commits any cell still being edited, so its value is in the lists before they are saved.
        dgvGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvKPI.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvObj.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' One new SessionID marks this save's staged lines, and the header is saved with the same
        ' ID.
        Dim _SessionID As String = Funs.JS_NewID()
        _Grp.SessionID = _SessionID
        _KPI.SessionID = _SessionID
        _Obj.SessionID = _SessionID
        ' AndAlso stops at the first failure, e.g. if _KPI.DataSave fails then _Obj is not saved
        ' and neither is the header.
        If Not (_Grp.DataSave() AndAlso _KPI.DataSave() AndAlso _Obj.DataSave()) Then Exit Sub
        With _Plan
            .MRowID = MRowID
            .SessionID = _SessionID
            .DocumentDate = cldDocumentDate.Value
            .BranchID = cmbBranchID.Text
            .MQHY = cmbMQHY.Text
            .MQHYID = txtMQHYID.Text
            .ApplyID = cmbApplyID.Text
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            If Not .DataSave() Then Exit Sub
        End With
        _Plan.BindSource.EndEdit()
        ' Status is read before LockEdit resets it, so the log records "Add" or "Edit"; DetailLoad
        ' then shows the lines as stored.
        Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), _Plan.MRowID, 0)
        LockEdit()
        DetailLoad()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading with the filter drops unsaved headers and lines.
        _Plan.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Runs on every status change, so the detail grids lock again as soon as a save or undo
        ' returns Status to 0 or 1.
        dgvList.Enabled = Me.CloseButton
        ' Lines are added and removed only while the plan is being edited.
        For Each _Grid As JS_Grid In New JS_Grid() {dgvGrp, dgvKPI, dgvObj}
            _Grid.AllowUserToAddRows = Me.Status >= 2
            _Grid.AllowUserToDeleteRows = Me.Status >= 2
        Next
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _Plan.DataPrint()
    End Sub
    ''' <summary>
    ''' Outside add and edit, DetailLoad reloads the objects when the current plan changes.
    ''' </summary>
    Private Sub cmbApplyID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbApplyID.SelectedIndexChanged
        ' The objects listed depend on what the plan applies to.
        If Me.Status >= 2 Then _Obj.DataLoad(cmbApplyID.Text) : dgvObj.DataSource = _Obj.DataList
    End Sub
End Class
