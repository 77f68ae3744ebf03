Imports Cyvotor.Libs

''' <summary>
''' Lists the purchase orders of PI_tblPurchasingOrder, newest first; Chọn (or a double
''' click) returns the chosen number in POID with OK.
''' </summary>
Public Class PO_Find
    Public Property POID As String = ""
    Private _dtList As New DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _dtList = Libs.Data.JS_fReturnDataTable("SELECT DocumentID, DocumentDate, BranchID, MemoVN FROM PI_tblPurchasingOrder ORDER BY DocumentDate DESC, DocumentID DESC", False)
        dgvList.DataSource = _dtList
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = True
        JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick, dgvList.CellDoubleClick
        If dgvList.CurrentRow Is Nothing Then Exit Sub
        POID = CType(dgvList.CurrentRow.DataBoundItem, DataRowView)("DocumentID")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
