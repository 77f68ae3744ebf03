Imports Cyvotor.Libs

''' <summary>
''' Period List [TWS]: the periods with the dates their time keeping runs (HRDate1 to HRDate2), which
''' the payroll period pickers read (AP_PeriodDate.IsHRM); the dates are edited in the grid and each
''' changed period is saved by HT_spPeriodList_Save.
''' </summary>
Public Class HT_frmPeriodList
    ''' <summary>
    ''' Holds the rows of the last search. It must be the same table that bds shows, because Save
    ''' reads its Modified rows and AcceptChanges clears them.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Binds _dt to the grid and to the action bar. LockEdit uses its Count to decide whether
    ''' editing is offered.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' Sets the grid up read-only with a search bar. Find runs SQLSelect ordered by SQLOrder, then
    ''' raises FindClick, where the rows are loaded.
    ''' </summary>
    Private Sub Grid()
        Dim aFld As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT PeriodID, Date1, Date2, HRDate1, HRDate2 FROM AP_tblPeriodList"
            .SQLOrder = "PeriodID"
        End With
    End Sub

    ''' <summary>
    ''' Status 1 when there are rows to edit and 0 when the search found none, so Edit cannot start
    ''' on an empty list.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' A new table replaces the old one, so unsaved edits are dropped. The grid's source is
        ' cleared first so that it rebinds to the new rows.
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        ' Only the time-keeping dates can be changed.
        dgvList.ReadOnly = False
        For Each aCol As DataGridViewColumn In dgvList.Columns
            ' The grid-wide ReadOnly was just lifted, so each column except HRDate1 and HRDate2 is
            ' locked one by one.
            aCol.ReadOnly = Not (aCol.Name = "HRDate1" OrElse aCol.Name = "HRDate2")
        Next
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Commits the cell being typed in and ends the row edit. Without this the last change is
        ' not yet in _dt, and GetChanges misses it.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        bds.EndEdit()
        ' GetChanges returns Nothing when no row changed; then no call is made, but the form still
        ' leaves edit mode.
        Dim aChanges As DataTable = _dt.GetChanges(DataRowState.Modified)
        If aChanges IsNot Nothing Then
            For Each aRow As DataRow In aChanges.Rows
                ' Each changed period is sent in its own call. The first failure exits, leaving
                ' _dt's changes pending and the grid editable, so Save can be pressed again.
                If JS_fExecuteNonQuery("HT_spPeriodList_Save", New String() {"@PeriodID", "@HRDate1", "@HRDate2", "@CreatorID"}, _
                        New Object() {aRow("PeriodID"), aRow("HRDate1"), aRow("HRDate2"), JS_UserID}, True) = False Then Exit Sub
            Next
        End If
        ' Marks every row unchanged so the next Save sends only later edits.
        _dt.AcceptChanges()
        dgvList.ReadOnly = True
        JS_sAuditLog(MenuID, "Edit", "")
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading from the database throws away the grid's edits, and FindClick resets the
        ' status through LockEdit.
        dgvList.ReadOnly = True
        dgvList.Find()
    End Sub
End Class
