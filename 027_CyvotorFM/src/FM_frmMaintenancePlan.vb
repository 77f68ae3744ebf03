Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

' Maintenance plan (FMP): one plan per asset and period with its maintenance items, kept through
' FM_clsMaintenancePlan and FM_clsMaintenancePlanDetail.
Public Class FM_frmMaintenancePlan
    ''' <summary>
    ''' Holds the setup whose PeriodID builds the list filter and a new plan's period. StatusChanged
    ''' replaces it on every mode change, so that value is read again.
    ''' </summary>
    Private _AP As New JS_APSetup
    Private _List As New FM_clsMaintenancePlan
    ''' <summary>
    ''' Keeps the item lines of the plan whose MRowID is shown. LoadDetail refills it, and SaveClick
    ''' saves it before the plan itself.
    ''' </summary>
    Private _Detail As New FM_clsMaintenancePlanDetail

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
            ' Any single quote in the period is doubled, so a period A'B gives
            ' (P.PeriodID='A''B').
            .SQLNoRow = "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        ' The line grid reads its columns under MenuID plus D. Its item, executor and department
        ' columns get their lists, with executors limited to users where IsGroup is 0.
        Dim Col As New JS_GridCol(MenuID & "D", dgvDetail)
        dgvDetail.AutoGenerateColumns = False
        dgvDetail.AllowUserToAddRows = False
        FM_List.FM_sDetailList(dgvDetail.Columns("DetailID"), "", True)
        ComboAP.JS_sAPUserList(dgvDetail.Columns("ExecutorID"), "(IsGroup=0)", True)
        ComboAP.JS_sAPDepartmentList(dgvDetail.Columns("DepartmentID"), "", False, True, True)
    End Sub

    Private Sub Bind()
        ' MRowID is bound to a label whose TextChanged loads the lines, so moving to another plan
        ' brings in its items.
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        cmbAssetID.DataBindings.Add(New Binding("Text", _List.BindSource, "AssetID", True))
        cldPlanDate1.DataBindings.Add(New Binding("Value", _List.BindSource, "PlanDate1", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        cldPlanDate2.DataBindings.Add(New Binding("Value", _List.BindSource, "PlanDate2", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", _List.BindSource, "PeriodID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
        chkIsException.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsException", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _List.MenuAllow = MenuAllow
        FM_List.FM_sAssetList(cmbAssetID, "", True)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' During add or edit the lines are not reloaded, so lines typed in the grid stay until
        ' Save or Undo.
        If Status > 1 Then Exit Sub
        LoadDetail()
    End Sub

    Private Sub LoadDetail()
        _Detail.MRowID = lblMRowID.Text
        _Detail.DataLoad()
        ' Clearing DataSource first makes the grid rebind after DataLoad.
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _Detail.DataList
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        sptList.SelectedTabIndex = 1
        _List.DataList.Rows.Add()
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' A new plan gets a fresh MRowID. Status is already 2, so TextChanged skips, and
        ' LoadDetail is called by hand to load the lines for the new ID.
        lblMRowID.Text = JS_NewID()
        cmbBranchID.Text = JS_BranchID
        ' Branch defaults to JS_BranchID and period to the setup's period, read again at the
        ' status change above.
        cmbPeriodID.Text = _AP.PeriodID
        cldPlanDate1.Value = Today : cldPlanDate2.Value = Today
        chkIsException.Checked = False
        LoadDetail()
        cmbAssetID.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        JS_ActionBar1.Status = 3
        ' Lines are reloaded on Edit so editing starts from what is stored.
        LoadDetail()
        txtMemoVN.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.MRowID = lblMRowID.Text
        If Not _List.DataDel Then Exit Sub
        ' The audit is written before RemoveAt, while the bound asset combo still shows the
        ' deleted plan. After removal it shows the row moved to.
        JS_sAuditLog(MenuID, "Delete", cmbAssetID.Text, 0D)
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(cmbAssetID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Or _
           JS_fErrorPro(cmbPeriodID, Status, "") Then Return False
        ' Only a new plan is checked: one plan per asset and period, passed through _List. Edit
        ' mode disables both combos, so the pair cannot change then.
        If Status = 2 Then
            _List.AssetID = cmbAssetID.Text
            _List.PeriodID = cmbPeriodID.Text
            If _List.DataExists() Then
                AP_Err.SetError(cmbAssetID, "Tài sản này đã có kế hoạch bảo trì trong kỳ.")
                cmbAssetID.Focus()
                Return False
            End If
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Order matters. The cell in edit is committed, typed lines get RowIDs, and one new
        ' session ID ties lines and plan. The lines are then saved and checked before the plan, so
        ' a failed save or a CheckDup result of True ends the save with the plan unsaved.
        dgvDetail.EndEdit()
        NewRowID(_Detail.DataList)
        _List.SessionID = JS_NewID()
        _Detail.SessionID = _List.SessionID
        If Not _Detail.DataSave() Then Exit Sub
        If _Detail.CheckDup() Then Exit Sub
        Dim _StatusLc As Byte = Status
        Dim _Row As DataRowView = _List.BindSource.Current
        With _List
            .MRowID = lblMRowID.Text
            .AssetID = cmbAssetID.Text
            .PlanDate1 = cldPlanDate1.Value
            .PlanDate2 = cldPlanDate2.Value
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .BranchID = cmbBranchID.Text
            .PeriodID = cmbPeriodID.Text
            .IsException = chkIsException.Checked
            ' iApp, IsLocked and IsClosed have no controls, so they come from the current row,
            ' defaulting to 1, False and False when null. iSave passes the mode: 2 for add, 3 for
            ' edit.
            .iApp = JS_fIsNull(_Row("iApp"), 1)
            .IsLocked = JS_fIsNull(_Row("IsLocked"), False)
            .IsClosed = JS_fIsNull(_Row("IsClosed"), False)
            .iSave = Status
            If Not .DataSave() Then Exit Sub
        End With
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), cmbAssetID.Text, 0D)
        LockEdit()
        ' The lines are reloaded after the save so they show as stored.
        LoadDetail()
    End Sub

    ' Lines are added as on the other document screens (FMR and FMH too): the first when the empty grid is entered
    ' (_RowIndex -1), the next once the last line has its code; the grid itself adds none, which on Mono added a blank
    ' line at each click and ended the client when a code was typed into it.
    Friend Shared Function AddLine(ByVal _Grid As DataGridView, ByVal _dt As DataTable, ByVal _Status As Byte, ByVal _CodeCol As String,
                                   ByVal _RowIndex As Integer) As Boolean
        ' Example: with three lines (RowCount 3), validating row 1 returns False, and row 2 adds a
        ' line only if its DetailID is filled. Entering with -1 adds only to an empty grid. At
        ' RowCount 0, -1 is not below -1 and the code check is skipped; at RowCount 1, -1 is below
        ' 0, so it returns False.
        If _Status <= 1 OrElse _RowIndex < _Grid.RowCount - 1 Then Return False
        If _RowIndex >= 0 AndAlso JS_fIsNull(_Grid.Item(_CodeCol, _RowIndex).Value, "").Equals("") Then Return False
        JS_sDataAddRow(_dt)
        Return True
    End Function

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Enter, dgvDetail.Click
        ' Enter and Click both try to start the first line of an empty grid.
        AddLine(dgvDetail, _Detail.DataList, Status, "DetailID", -1)
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        AddLine(dgvDetail, _Detail.DataList, Status, "DetailID", e.RowIndex)
    End Sub

    ' Lines typed in the grid get their RowID here; the ones loaded keep theirs.
    Friend Shared Sub NewRowID(ByVal _dt As DataTable)
        For Each _Row As DataRow In _dt.Rows
            ' Deleted rows are skipped because their values cannot be read. A loaded line keeps
            ' its RowID, and a typed line with an empty or null one gets a new ID.
            If _Row.RowState <> DataRowState.Deleted AndAlso JS_fIsNull(_Row("RowID"), "") = "" Then _Row("RowID") = JS_NewID()
        Next
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
        ' Undo reloads the plans and drops lines typed since Add or Edit.
        LoadDetail()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        dgvList.Enabled = CloseButton
        ' Lines are read-only while browsing and can be deleted only in add or edit mode. Edit
        ' mode also locks asset and period, the pair checked for duplicates.
        dgvDetail.ReadOnly = Status <= 1
        dgvDetail.AllowUserToDeleteRows = Status > 1
        If Status = 3 Then cmbAssetID.Enabled = False : cmbPeriodID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        With _List
            .MenuAllow = MenuAllow
            ' The print names the plan shown and its exception flag.
            .MRowID = lblMRowID.Text
            .IsException = chkIsException.Checked
            .DataPrint()
        End With
    End Sub
End Class
