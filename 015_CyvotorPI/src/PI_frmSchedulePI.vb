Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' Receipt schedule of the purchase order lines (PIS1): the lines still to receive with their schedule
''' (Date1 to Date2), found by PI_spSchedulePI_Find; in edit mode the two dates can be moved and each changed
''' line is saved by PI_spSchedulePI_Save, with the checks of the order lines (Date1 &lt;= Date2).
''' </summary>
Public Class PI_frmSchedulePI
    ''' <summary>
    ''' _dt is the table bound through bds; Save reads its modified rows and Undo rejects them, so
    ''' it must stay the table that the last Find returned.
    ''' </summary>
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid layout is looked up by MenuID, so the columns Date1, Date2, RowID and
        ' DocumentID must exist in that layout for Edit and Save to work.
        Dim JGrid As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = "(P.iPODue<9)"
        End With
        ' Loads the list straight away, so the form opens already filled.
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim aAdv As New JS_frmAdvFind
        aAdv.SearchID = MenuID
        If aAdv.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, aAdv.SQLWhere)
        aAdv.Dispose()
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim aSS As New JS_Session
        With aSS
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("PI_spSchedulePI_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                  New Object() {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dt
        dgvList.DataSource = bds
        ' An empty result sets the action bar to status 0, so Edit is offered only when there are
        ' rows.
        JS_ActionBar1.Status = IIf(bds.Count > 0, 1, 0)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        dgvList.ReadOnly = False
        For i As Integer = 0 To dgvList.ColumnCount - 1
            ' Only Date1 and Date2 become editable, and every other column is set read-only, even
            ' though the grid itself is no longer read-only.
            dgvList.Columns(i).ReadOnly = Not (dgvList.Columns(i).Name.Equals("Date1") OrElse dgvList.Columns(i).Name.Equals("Date2"))
        Next
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Pushes the cell being typed into down to _dt; without this, the last change would be
        ' missing from GetChanges.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        bds.EndEdit()
        dgvList.ErrorClear()
        Dim _dtChanged As DataTable = _dt.GetChanges(DataRowState.Modified)
        If _dtChanged IsNot Nothing Then
            For Each r As DataRow In _dtChanged.Rows
                ' Every changed row is checked before any row is written, so one bad pair stops
                ' the whole save and the form stays in edit. For example, Date1 on the 10th and
                ' Date2 on the 9th gives -1.
                If DateDiff(DateInterval.Day, CDate(r("Date1")), CDate(r("Date2"))) < 0 Then
                    JS_sErrShow("Từ ngày phải <= Đến ngày: " & JS_fIsNull(r("DocumentID"), ""), "Thông báo lỗi ...")
                    Exit Sub
                End If
            Next
            For Each r As DataRow In _dtChanged.Rows
                ' Each row is saved in its own call, so a failure partway leaves the earlier rows
                ' written while _dt is still unaccepted and the form stays in edit.
                If Not JS_fExecuteNonQuery("PI_spSchedulePI_Save", New String() {"@RowID", "@Date1", "@Date2"}, New Object() {r("RowID"), r("Date1"), r("Date2")}, True) Then Exit Sub
            Next
            JS_sAuditLog(MenuID, "Edit", "", 0D)
        End If
        ' Clears the modified state so the next save does not send the same rows again; it also
        ' runs when nothing was changed.
        _dt.AcceptChanges()
        dgvList.ReadOnly = True
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Puts back the dates as they were after the last Find or save.
        _dt.RejectChanges()
        dgvList.ReadOnly = True
        JS_ActionBar1.Status = 1
    End Sub
End Class
