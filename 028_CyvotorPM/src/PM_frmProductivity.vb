Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common

''' <summary>
''' Machine productivity (PNP): per machine and product the output an hour, the hours a day and the
''' working hours, as PM_spProductivity_Get hands them to the machine planning. The list is edited in
''' place and saved whole (PM_spProductivityTmp_Save, then PM_spProductivity_Save).
''' </summary>
Public Class PM_frmProductivity

    ''' <summary>
    ''' The table bound to the grid; LoadData replaces it, and saving sends its rows.
    ''' </summary>
    Private _dt As New DataTable

    Private Sub Grid()
        dgvDetail.Dock = DockStyle.Fill
        ' Columns come from the MenuID setup. The grid is editable, has a summary bar, and Enter
        ' moves to the next cell; the machine and item combos are filled afterwards.
        Dim _Col As New JS_GridCol(MenuID, dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = True
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ComboCF.JS_sCFMachineList(CType(dgvDetail.Columns("MachineID"), JS_GridColComboEx), "", True)
        DataLoad.JS_sItemList(CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx), 3)
    End Sub

    Private Sub LoadData()
        ' Loads only the signed-in branch's rows, then returns the form to view mode (status 1).
        _dt = JS_fReturnDataTable("PM_spProductivity_Load", New String() {"@BranchID"}, New Object() {JS_BranchID}, True)
        dgvDetail.DataSource = _dt
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        LoadData()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Editing, adding and deleting rows are allowed only in statuses above 1.
        dgvDetail.ReadOnly = Status <= 1
        dgvDetail.AllowUserToAddRows = Status > 1
        dgvDetail.AllowUserToDeleteRows = Status > 1
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        ' Without edit rights the click does nothing; otherwise the form enters status 3.
        If Not CanEdit Then Exit Sub
        JS_ActionBar1.Status = 3
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Only a chosen item is handled: its name and unit are copied from the combo's selected
        ' row, and nothing happens if no row is selected.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("ItemID") Then Exit Sub
            Dim _Col As JS_GridColComboEx = .Columns(e.ColumnIndex)
            If _Col.SelectedIndex < 0 Then Exit Sub
            .Item("ItemName", e.RowIndex).Value = _Col.ColValue("ItemName")
            .Item("InvUMID", e.RowIndex).Value = _Col.ColValue("InvUMID")
        End With
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        ' Pending edits are pushed into _dt first, and JS_sDelNone is run on MachineID before the
        ' copy.
        dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
        dgvDetail.EndEdit()
        JS_sDelNone(_dt, "MachineID")
        ' Each save uses a new session id; the rows go to the temp procedure and are then saved by
        ' branch and session. A failure at either step stops here, leaving the grid in edit mode.
        RowID = JS_NewID()
        If Not SaveTmp(_dt, "PM_spProductivityTmp_Save", New String() {"MachineID", "ItemID", "InvQty", "DayHour", "WorkHour", "Remarks"}, RowID) Then Exit Sub
        If Not JS_fExecuteNonQuery("PM_spProductivity_Save", New String() {"@BranchID", "@SessionID"}, New Object() {JS_BranchID, RowID}, True) Then Exit Sub
        JS_sAuditLog(MenuID, "Edit", "", 0D)
        LoadData()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards edits by reloading from the database, which also returns the form to view
        ' mode.
        LoadData()
    End Sub
End Class
