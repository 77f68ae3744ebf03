Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' One user's (or group's) rights (read, write) on the codes of the objects list (CFID "CFO", as
''' CF_frmObjectList.btnAllow gives them per object). The rows come from CF_spUserAllow1_Load; each changed
''' row is written with CF_spUserAllow_Save.
''' </summary>
Public Class CF_frmUserAllow1
    Private Const CFID As String = "CFO"
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource

    Private Sub DataLoad()
        _dt = JS_fReturnDataTable("CF_spUserAllow1_Load", New String() {"@UserID", "@CFID"}, New Object() {cmbUserID.Text, CFID}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        ' Only the two rights can be changed.
        For Each _Col As DataGridViewColumn In dgvList.Columns
            _Col.ReadOnly = Not (_Col.Name = "IsRead" OrElse _Col.Name = "IsWrite")
        Next
        JS_ActionBar1.Status = IIf(bds.Count > 0, 1, 0)
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Groups are listed too: a group's rights reach its members.
        ComboAP.JS_sAPUserList(cmbUserID, "", True)
        With dgvList
            .AutoGenerateColumns = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
        JS_ActionBar1.Status = 0
    End Sub

    Private Sub cmbUserID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUserID.SelectedIndexChanged
        txtUserName.Text = cmbUserID.ColValue(1)
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        dgvList.EndEdit() : bds.EndEdit()
        Dim _Changes As DataTable = _dt.GetChanges(DataRowState.Modified)
        If _Changes IsNot Nothing Then
            For Each _Row As DataRow In _Changes.Rows
                If JS_fExecuteNonQuery("CF_spUserAllow_Save", New String() {"@UserID", "@CFID", "@CodeID", "@IsRead", "@IsWrite", "@CreatorID"}, _
                        New Object() {cmbUserID.Text, CFID, _Row("CodeID"), _Row("IsRead"), _Row("IsWrite"), JS_UserID}, True) = False Then Exit Sub
            Next
        End If
        _dt.AcceptChanges()
        JS_sAuditLog(MenuID, "Edit", cmbUserID.Text, 0D)
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
End Class
