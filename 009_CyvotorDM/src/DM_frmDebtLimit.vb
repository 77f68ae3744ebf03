Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

''' <summary>
''' The debt limit of each object (every object of CF_tblObjectList, 0 without one in DM_tblDebtLimit): found through the
''' list's search bar, edited in the list and saved row by row (DM_spDebtLimit_Save).
''' </summary>
Public Class DM_frmDebtLimit
    ''' <summary>
    ''' Holds the rows shown in the grid; SaveClick reads its row states, so it must be the grid's
    ''' actual DataSource.
    ''' </summary>
    Private _dt As New DataTable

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
            ' The LEFT JOIN keeps every object, and ISNULL shows 0 for those with no limit row.
            ' The derived table gives plain column names for SQLOrder and the search bar's
            ' conditions.
            .SQLSelect = "SELECT * FROM (SELECT O.ObjectID, O.ObjectName, ISNULL(L.DebtLimit, 0) AS DebtLimit, L.CreatorID, L.CreatedDate " &
                "FROM CF_tblObjectList O LEFT JOIN DM_tblDebtLimit L ON L.ObjectID = O.ObjectID) AS L"
            .SQLOrder = "ObjectID"
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        ' Searching at load fills the grid through FindClick.
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        ' Clearing DataSource first makes the grid rebind even when the new table has the same
        ' shape.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dt
        ' Status 1 with rows, 0 with none, so an empty list gives nothing to edit.
        JS_ActionBar1.Status = IIf(_dt.Rows.Count > 0, 1, 0)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 is above 1, so StatusChanged makes the grid editable.
        JS_ActionBar1.Status = 3
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Only the limit is edited; the object stays as listed.
        dgvList.ReadOnly = Status <= 1
        ' Reapplied on every status change, right after the grid's ReadOnly is set.
        If dgvList.Columns.Contains("ObjectID") Then dgvList.Columns("ObjectID").ReadOnly = True
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Commits the cell being edited into _dt so GetChanges sees it.
        dgvList.EndEdit()
        ' Only modified rows are sent; GetChanges returns Nothing when no row changed.
        Dim _dtChg As DataTable = _dt.GetChanges(DataRowState.Modified)
        If _dtChg IsNot Nothing Then
            For Each _Row As DataRow In _dtChg.Rows
                ' One call per row, sending ObjectID and DebtLimit only. On the first failure the
                ' handler exits, leaving the edit status and the changes unaccepted, so rows saved
                ' earlier are sent again on the next save.
                If Not Data.JS_fExecuteNonQuery("DM_spDebtLimit_Save", New String() {"@ObjectID", "@DebtLimit", "@CreatorID"}, New Object() {_Row("ObjectID"), _Row("DebtLimit"), JS_UserID}, True) Then Exit Sub
            Next
        End If
        ' Resets row states so the next save sends only later edits.
        _dt.AcceptChanges()
        JS_ActionBar1.Status = 1
        JS_sAuditLog(MenuID, "Edit", "", 0)
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Searching again replaces _dt, dropping unsaved edits.
        dgvList.Find()
    End Sub
End Class
