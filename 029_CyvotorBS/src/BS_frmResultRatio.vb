Imports System.Data.SqlClient
Imports Cyvotor.Libs

''' <summary>
''' Results achieved per period and department through BS_clsResultRatio: the results found
''' (BS_spResultRatio_Find) on the left, the current one's fields and its indicator lines
''' (BS_spResultRatioDetail_Load). Saving stages the lines under one SessionID
''' (BS_spResultRatioDetailTmp_Save) and BS_spResultRatio_Save(@SessionID) stores the result with them.
''' </summary>
Public Class BS_frmResultRatio
    ''' <summary>
    ''' Holds the list of results (DataList) and the BindSource that the list grid, the bound header
    ''' controls and the action bar all share. Its MRowID, SessionID and field properties are filled
    ''' just before DataDel or DataSave is called.
    ''' </summary>
    Private _Result As New BS_clsResultRatio
    ''' <summary>
    ''' The indicator lines of the current result. DetailLoad replaces this table on every load, and
    ''' SaveDetail sends its rows.
    ''' </summary>
    Private _dtDetail As New DataTable

    ''' <summary>
    ''' The list grid is read-only with a search bar. The detail KPIID column gets its choices from
    ''' unlocked KPIs only, and only when the screen's column layout makes that column a
    ''' JS_GridColComboEx.
    ''' </summary>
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
        Dim dgcDetail As New JS_GridCol(MenuID & "D", dgvDetail)
        Dim _Col As Object = dgvDetail.Columns("KPIID")
        If TypeOf _Col Is JS_GridColComboEx Then
            With CType(_Col, JS_GridColComboEx)
                .ColumnShow = 2
                .SQLValueMember = "KPIID"
                .SQLSource = "SELECT KPIID, KPIName, GroupID, UMName FROM BS_tblKPIList WHERE (IsLocked=0) ORDER BY KPIID"
                .DataLoad()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Binds the header controls to the current row of _Result.BindSource, so moving in the list
    ''' refreshes them and typing writes back into that row. It must run only once, because adding a
    ''' second binding for the same control property throws.
    ''' </summary>
    Private Sub Bind()
        cmbPeriodID.DataBindings.Add(New Binding("Text", _Result.BindSource, "PeriodID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", _Result.BindSource, "BranchID", True))
        cmbDepartmentID.DataBindings.Add(New Binding("Text", _Result.BindSource, "DepartmentID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _Result.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _Result.BindSource, "MemoEG", True))
    End Sub
    ''' <summary>
    ''' Returns "" when the list has no current row, so DetailLoad then asks for the lines of an
    ''' empty key.
    ''' </summary>
    Private ReadOnly Property MRowID() As String
        Get
            If _Result.BindSource.Current Is Nothing Then Return ""
            Return Funs.JS_fIsNull(CType(_Result.BindSource.Current, DataRowView)("MRowID"), "")
        End Get
    End Property
    ''' <summary>
    ''' Status 1 means a result is shown and may be edited; 0 means the list is empty. Add sets 2
    ''' and Edit sets 3.
    ''' </summary>
    Private Sub LockEdit()
        If _Result.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Setting DataSource to Nothing first makes the grid rebind even though the same BindingSource
    ''' object is assigned again. The lines and the action-bar state then follow the new current
    ''' row.
    ''' </summary>
    Private Sub ShowList()
        JS_ActionBar1.BindingBar = _Result.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _Result.BindSource
        DetailLoad()
        LockEdit()
    End Sub
    ''' <summary>
    ''' Each call replaces _dtDetail with a fresh table, so lines typed but not yet saved are lost.
    ''' </summary>
    Private Sub DetailLoad()
        _dtDetail = Data.JS_fReturnDataTable("BS_spResultRatioDetail_Load", New String() {"@MRowID"}, New Object() {MRowID}, True)
        dgvDetail.DataSource = _dtDetail
    End Sub
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        _dtDetail.AcceptChanges()
        Dim _Command As New SqlCommand()
        With _Command
            .CommandText = "BS_spResultRatioDetailTmp_Save"
            .Parameters.Add("@KPIID", SqlDbType.VarChar, 30, "KPIID")
            .Parameters.Add("@ResultValue", SqlDbType.Decimal, 18, "ResultValue")
            .Parameters.Add("@Ratio", SqlDbType.Decimal, 18, "Ratio")
            .Parameters.AddWithValue("@SessionID", _SessionID)
        End With
        Return Data.JS_fExecuteDataTable(_dtDetail, _Command)
    End Function

    ''' <summary>
    ''' The CurrentChanged handler is attached before the first DataLoad, so every later move
    ''' through the list reloads the lines. DataLoad("") loads the list without a search filter.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Result.MenuAllow = MenuAllow
        AddHandler _Result.BindSource.CurrentChanged, AddressOf BindSource_CurrentChanged
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        ComboAP.JS_sAPBranchList(cmbBranchID)
        ComboAP.JS_sAPDepartmentList(cmbDepartmentID)
        Grid()
        _Result.DataLoad("")
        Bind()
        ShowList()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _Result.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    ''' <summary>
    ''' During add or edit (Status 2 or 3) the lines are not reloaded, so lines being typed are not
    ''' overwritten.
    ''' </summary>
    Private Sub BindSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Status < 2 Then DetailLoad()
    End Sub

    ''' <summary>
    ''' The new row gets its own MRowID and the session's period and branch, and the department is
    ''' left for the user. Because Status is still below 2 when Position moves, CurrentChanged also
    ''' loads the (new) key's lines.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim _Row As DataRow = _Result.DataList.NewRow()
        _Row("MRowID") = Funs.JS_NewID()
        _Row("PeriodID") = Common.JS_PeriodID
        _Row("BranchID") = Common.JS_BranchID
        _Result.DataList.Rows.Add(_Row)
        _Result.BindSource.Position = Libs.JS_fViewIndex(_Result.BindSource, _Row)
        DetailLoad()
        JS_ActionBar1.Status = 2
        cmbPeriodID.Focus()
    End Sub
    ''' <summary>
    ''' The position is read before DataDel, and the row leaves the list only if the database delete
    ''' succeeds.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim iRow As Integer = _Result.BindSource.Position
        _Result.MRowID = MRowID
        If _Result.DataDel() Then
            _Result.BindSource.RemoveAt(iRow)
            DetailLoad()
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", _Result.MRowID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    ''' <summary>
    ''' JS_fErrorPro returns True for a control in error. OrElse stops at the first such combo, and
    ''' ControlRequire runs only when all three combos pass.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If Funs.JS_fErrorPro(cmbPeriodID, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbBranchID, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbDepartmentID, Status, "") Then Return False
        Return ControlRequire()
    End Function
    ''' <summary>
    ''' The lines are staged first under a new SessionID; if staging fails, the header is never
    ''' saved. After DataSave, EndEdit commits the bound row. The audit action reads Status before
    ''' LockEdit resets it: Status 2 logs "Add", 3 logs "Edit". DetailLoad then rereads the stored
    ''' lines.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        Dim _SessionID As String = Funs.JS_NewID()
        If Not SaveDetail(_SessionID) Then Exit Sub
        With _Result
            .MRowID = MRowID
            .SessionID = _SessionID
            .PeriodID = cmbPeriodID.Text
            .BranchID = cmbBranchID.Text
            .DepartmentID = cmbDepartmentID.Text
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            If Not .DataSave() Then Exit Sub
        End With
        _Result.BindSource.EndEdit()
        Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), _Result.MRowID, 0)
        LockEdit()
        DetailLoad()
    End Sub
    ''' <summary>
    ''' Reloading with the current filter discards any unsaved changes to the list and the lines.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _Result.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' Lines are added and removed only while the result is being edited.
        dgvDetail.AllowUserToAddRows = Me.Status >= 2
        dgvDetail.AllowUserToDeleteRows = Me.Status >= 2
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _Result.DataPrint()
    End Sub
End Class
