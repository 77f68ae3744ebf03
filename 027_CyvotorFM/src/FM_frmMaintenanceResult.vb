Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

' Maintenance result (FMR): the maintenance done on an asset with its items, kept through
' FM_clsMaintenanceResult and FM_clsMaintenanceResultDetail; a double click on an item opens its jobs
' and spare parts (FM_frmMaintenanceResultJob).
Public Class FM_frmMaintenanceResult
    ''' <summary>
    ''' Holds the setup that supplies the default period and the list's start filter. StatusChanged
    ''' replaces it with a new instance on each mode change, so AddClick reads the setup as it stood
    ''' at the last change.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' Holds the header records. Its BindSource drives the list grid, the action bar and the bound
    ''' fields, and its current row supplies iApp, IsLocked and IsClosed when saving.
    ''' </summary>
    Private _List As New FM_clsMaintenanceResult
    ''' <summary>
    ''' Holds the lines of the header shown in lblMRowID. LoadDetail reloads them, and SaveClick
    ''' saves them before the header under the same SessionID.
    ''' </summary>
    Private _Detail As New FM_clsMaintenanceResultDetail

    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' The start filter is the setup period, with each single quote doubled so it stays
            ' inside the SQL literal: X'Y becomes 'X''Y'.
            .SQLNoRow = "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        ' The key MenuID plus "D" keeps the detail grid's column set apart from the list grid's.
        Dim Col As New JS_GridCol(MenuID & "D", dgvDetail)
        dgvDetail.AutoGenerateColumns = False
        dgvDetail.AllowUserToAddRows = False
        FM_List.FM_sDetailList(dgvDetail.Columns("DetailID"), "", True)
        ' Only executors with IsGroup=0 are offered.
        ComboAP.JS_sAPUserList(dgvDetail.Columns("ExecutorID"), "(IsGroup=0)", True)
        ComboAP.JS_sAPDepartmentList(dgvDetail.Columns("DepartmentID"), "", False, True, True)
    End Sub

    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        cmbAssetID.DataBindings.Add(New Binding("Text", _List.BindSource, "AssetID", True))
        ' A null date shows as today and is written back as today, never as DBNull.
        cldInputDate.DataBindings.Add(New Binding("Value", _List.BindSource, "InputDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", _List.BindSource, "PeriodID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
    End Sub

    Private Sub LockEdit()
        ' Status 1 is browse with a row to act on and 0 is the empty list; elsewhere in this form
        ' 2 is add and 3 is edit.
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _List.MenuAllow = MenuAllow
        FM_List.FM_sAssetList(cmbAssetID, "", True)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        Grid()
        GridDetail()
        ' The lookups and both grids are set up before the search, and Bind runs last.
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        ' DataSource is cleared first so the grid rebinds, even though BindSource is the same
        ' object as on the last search.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' Moving to another header changes the bound label and reloads its lines. While adding or
        ' editing (Status above 1) the lines being typed are kept.
        If Status > 1 Then Exit Sub
        LoadDetail()
    End Sub

    Private Sub LoadDetail()
        _Detail.MRowID = lblMRowID.Text
        _Detail.DataLoad()
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _Detail.DataList
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        sptList.SelectedTabIndex = 1
        _List.DataList.Rows.Add()
        ' Moves the binding onto the table row just added, so the bound fields edit it.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        ' Status goes to 2 before the new ID is written. This makes lblMRowID_TextChanged skip its
        ' reload, and LoadDetail below then loads the new ID's lines once.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cmbBranchID.Text = JS_BranchID
        cmbPeriodID.Text = _AP.PeriodID
        cldInputDate.Value = Today
        LoadDetail()
        cmbAssetID.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        JS_ActionBar1.Status = 3
        ' Reloads the lines so the edit starts from the stored lines, not from what was left in
        ' the grid.
        LoadDetail()
        txtMemoVN.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.MRowID = lblMRowID.Text
        If Not _List.DataDel Then Exit Sub
        ' The delete is logged before RemoveAt, while cmbAssetID still shows the deleted record;
        ' afterwards the binding moves to another row.
        JS_sAuditLog(MenuID, "Delete", cmbAssetID.Text, 0D)
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        ' With 5 rows, deleting position 4 leaves Count 4, so the new last row (3) is selected.
        ' Deleting position 2 selects the row that moved up into 2. Deleting position 0 leaves the
        ' binding's own choice.
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' Or, unlike OrElse, runs all three checks even after one of them fails.
        If JS_fErrorPro(cmbAssetID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Or _
           JS_fErrorPro(cmbPeriodID, Status, "") Then Return False
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        dgvDetail.EndEdit()
        ' Typed lines get their RowID only after EndEdit has committed the cell being edited.
        FM_frmMaintenancePlan.NewRowID(_Detail.DataList)
        _List.SessionID = JS_NewID()
        ' Header and lines share one SessionID. If the lines fail to save, the header save is
        ' never reached.
        _Detail.SessionID = _List.SessionID
        If Not _Detail.DataSave() Then Exit Sub
        ' The mode is kept before saving, so the audit still says Add or Edit after LockEdit sets
        ' Status back to 1.
        Dim _StatusLc As Byte = Status
        Dim _Row As DataRowView = _List.BindSource.Current
        With _List
            .MRowID = lblMRowID.Text
            .AssetID = cmbAssetID.Text
            .InputDate = cldInputDate.Value
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .BranchID = cmbBranchID.Text
            .PeriodID = cmbPeriodID.Text
            ' On a new row these columns are DBNull, so iApp defaults to 1 and both flags to
            ' False.
            .iApp = JS_fIsNull(_Row("iApp"), 1)
            .IsLocked = JS_fIsNull(_Row("IsLocked"), False)
            .IsClosed = JS_fIsNull(_Row("IsClosed"), False)
            .iSave = Status
            If Not .DataSave() Then Exit Sub
        End With
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), cmbAssetID.Text, 0D)
        LockEdit()
        ' Runs after LockEdit has set browse mode, so the grid shows the lines as stored.
        LoadDetail()
    End Sub

    ' Lines typed in the grid get their RowID here; the ones loaded keep theirs.
    Private Sub dgvDetail_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.DoubleClick
        ' Jobs and parts open only in browse mode with a line selected. Null keys are passed on as
        ' empty strings.
        If Status > 1 OrElse dgvDetail.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = dgvDetail.CurrentRow.Index
        With New FM_frmMaintenanceResultJob
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .MRowID = lblMRowID.Text
            .PRowID = JS_fIsNull(dgvDetail.Item("PlanRowID", i).Value, "")
            .DetailID = JS_fIsNull(dgvDetail.Item("DetailID", i).Value, "")
            .DetailName = JS_fIsNull(dgvDetail.Item("DetailName", i).Value, "")
            ' The window is modal, so this handler waits here until the jobs window closes.
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Enter, dgvDetail.Click
        ' -1 names no row; CellValidated passes the row of the validated cell instead.
        AddLine(-1)
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        AddLine(e.RowIndex)
    End Sub

    ' A line typed names no plan line: the save takes the machine's earliest open one of its item.
    Private Sub AddLine(ByVal _RowIndex As Integer)
        If FM_frmMaintenancePlan.AddLine(dgvDetail, _Detail.DataList, Status, "DetailID", _RowIndex) Then _
            _Detail.DataList.Rows(_Detail.DataList.Rows.Count - 1)("PlanRowID") = ""
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Searching again drops the unsaved header changes, and LoadDetail drops the unsaved
        ' lines.
        dgvList.Find()
        LoadDetail()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        dgvList.Enabled = CloseButton
        ' Lines can be edited or deleted only while Status is above 1, that is, in add or edit.
        dgvDetail.ReadOnly = Status <= 1
        dgvDetail.AllowUserToDeleteRows = Status > 1
        ' In edit mode (3) the asset and the period are locked; in add mode they stay open for
        ' entry.
        If Status = 3 Then cmbAssetID.Enabled = False : cmbPeriodID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        With _List
            .MenuAllow = MenuAllow
            ' The print covers the record whose ID is shown in lblMRowID.
            .MRowID = lblMRowID.Text
            .DataPrint()
        End With
    End Sub
End Class
