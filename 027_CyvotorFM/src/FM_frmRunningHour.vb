Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

' Running hours (FMH): the hours each machine ran on a day, kept through FM_clsRunningHour and
' FM_clsRunningHourDetail.
Public Class FM_frmRunningHour
    ''' <summary>
    ''' Holds the setup that supplies the default period and the list's start filter; StatusChanged
    ''' replaces it on each mode change.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' Holds the day sheets. Its BindSource drives the list grid, the action bar and the bound
    ''' fields.
    ''' </summary>
    Private _List As New FM_clsRunningHour
    ''' <summary>
    ''' Holds the machine lines of the sheet shown in lblMRowID. They are saved before the sheet and
    ''' then checked with CheckDup.
    ''' </summary>
    Private _Detail As New FM_clsRunningHourDetail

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
            ' The start filter is the setup period with single quotes doubled, so X'Y becomes
            ' 'X''Y' inside the literal.
            .SQLNoRow = "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        ' The key MenuID plus "D" keeps the detail grid's columns apart from the list grid's.
        Dim Col As New JS_GridCol(MenuID & "D", dgvDetail)
        dgvDetail.AutoGenerateColumns = False
        dgvDetail.AllowUserToAddRows = False
        ' The machine column is a searchable combo filled by the stored procedure
        ' FM_spAssetList_Find.
        With CType(dgvDetail.Columns("AssetID"), JS_GridColComboEx)
            .ColumnShow = cbxColShow.Name
            .SQLValueMember = "AssetID"
            .SQLSearchID = "FML"
            .SQLSource = "FM_spAssetList_Find"
            .IsUseSP = True
            .ParaName = {"@Where"}
            ' The @Where parameter limits the offered machines to those with IsLocked=0.
            .ParaValue = {" WHERE (F.IsLocked=0)"}
            .DataLoad()
        End With
    End Sub

    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        ' A null run date shows as today and is written back as today, not as DBNull.
        cldRunDate.DataBindings.Add(New Binding("Value", _List.BindSource, "RunDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", _List.BindSource, "PeriodID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
    End Sub

    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _List.MenuAllow = MenuAllow
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        Grid()
        GridDetail()
        ' Grids are built before the search, and Bind runs last.
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        ' Clearing first makes the grid rebind even though BindSource is the same object.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' Moving to another sheet reloads its lines. While adding or editing, the typed lines are
        ' kept.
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
        ' Selects the table row just added, so the bound fields edit it.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        ' Status goes to 2 before the new ID is written, so lblMRowID_TextChanged skips its reload
        ' and LoadDetail below runs once.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cmbBranchID.Text = JS_BranchID
        cmbPeriodID.Text = _AP.PeriodID
        cldRunDate.Value = Today
        LoadDetail()
        cldRunDate.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        JS_ActionBar1.Status = 3
        ' Reloads the lines so editing starts from what is stored.
        LoadDetail()
        txtMemoVN.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.MRowID = lblMRowID.Text
        If Not _List.DataDel Then Exit Sub
        ' The delete is logged before RemoveAt, while the label still shows the deleted sheet's
        ' ID.
        JS_sAuditLog(MenuID, "Delete", lblMRowID.Text, 0D)
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        ' With 3 rows, deleting position 2 leaves Count 2, so row 1 is selected. Deleting position
        ' 1 selects the row that moved into 1. Deleting position 0 leaves the binding's choice.
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' Or evaluates both checks even when the first one fails.
        If JS_fErrorPro(cmbBranchID, Status, "") Or JS_fErrorPro(cmbPeriodID, Status, "") Then Return False
        ' Only when adding: RunDate is set just before DataExists, so a second sheet for a day
        ' that already has one is refused.
        If Status = 2 Then
            _List.RunDate = cldRunDate.Value
            If _List.DataExists() Then
                AP_Err.SetError(cldRunDate, "Ngày này đã có phiếu giờ chạy máy.")
                cldRunDate.Focus()
                Return False
            End If
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        dgvDetail.EndEdit()
        _List.SessionID = JS_NewID()
        ' Sheet and lines share one SessionID. A failed line save stops before the sheet is saved.
        _Detail.SessionID = _List.SessionID
        If Not _Detail.DataSave() Then Exit Sub
        ' The lines are already saved at this point; if CheckDup returns True, the handler stops
        ' before the sheet header is saved.
        If _Detail.CheckDup() Then Exit Sub
        ' The mode is kept before saving, so the audit says Add or Edit after LockEdit sets Status
        ' back to 1.
        Dim _StatusLc As Byte = Status
        With _List
            .MRowID = lblMRowID.Text
            .RunDate = cldRunDate.Value
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .BranchID = cmbBranchID.Text
            .PeriodID = cmbPeriodID.Text
            .iSave = Status
            If Not .DataSave() Then Exit Sub
        End With
        _List.BindSource.EndEdit()
        ' The audit key is the run date as formatted by JS_fCDate.
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), JS_fCDate(cldRunDate.Value), 0D)
        LockEdit()
        ' Runs in browse mode after LockEdit, so the grid shows the stored lines.
        LoadDetail()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Enter, dgvDetail.Click
        ' Here the shared helper works on the AssetID column; -1 names no row, while CellValidated
        ' passes the validated row.
        FM_frmMaintenancePlan.AddLine(dgvDetail, _Detail.DataList, Status, "AssetID", -1)
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        FM_frmMaintenancePlan.AddLine(dgvDetail, _Detail.DataList, Status, "AssetID", e.RowIndex)
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Searching again drops the unsaved sheet changes, and LoadDetail drops the unsaved lines.
        dgvList.Find()
        LoadDetail()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        dgvList.Enabled = CloseButton
        ' Lines can be edited or deleted only while Status is above 1.
        dgvDetail.ReadOnly = Status <= 1
        dgvDetail.AllowUserToDeleteRows = Status > 1
        ' The run date is locked in edit mode; it is the value checked for uniqueness when adding.
        If Status = 3 Then cldRunDate.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        With _List
            .MenuAllow = MenuAllow
            .MRowID = lblMRowID.Text
            .DataPrint()
        End With
    End Sub
End Class
