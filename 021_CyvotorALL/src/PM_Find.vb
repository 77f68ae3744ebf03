Imports Cyvotor.Libs

''' <summary>
''' Lists the production orders of PM_tblProductionOrder, newest first; Chọn (or a double
''' click) returns the chosen number in PMID with OK.
''' </summary>
Public Class PM_Find
    Public Property PMID As String = ""
    Private _dtList As New DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _dtList = Libs.Data.JS_fReturnDataTable("SELECT DocumentID, DocumentDate, BranchID, MemoVN FROM PM_tblProductionOrder ORDER BY DocumentDate DESC, DocumentID DESC", False)
        dgvList.DataSource = _dtList
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = True
        JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick, dgvList.CellDoubleClick
        If dgvList.CurrentRow Is Nothing Then Exit Sub
        PMID = CType(dgvList.CurrentRow.DataBoundItem, DataRowView)("DocumentID")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
