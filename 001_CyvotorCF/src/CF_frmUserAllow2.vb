Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' The users' rights (read, write) on one code of a list, opened from that list's btnAllow (CFID "CFO":
''' an object). The rows come from CF_spUserAllow2_Load; each changed row is written with CF_spUserAllow_Save.
''' </summary>
Public Class CF_frmUserAllow2
    ''' <summary>
    ''' Set by the opening list before the form is shown; both feed the load procedure and every
    ''' save.
    ''' </summary>
    Public Property CFID As String = ""
    Public Property CodeID As String = ""
    Private _dt As New DataTable
    Private WithEvents bds As New BindingSource

    Private Sub DataLoad()
        _dt = JS_fReturnDataTable("CF_spUserAllow2_Load", New String() {"@CFID", "@CodeID"}, New Object() {CFID, CodeID}, True)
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
        ' Shows the code the rights belong to.
        txtCodeID.Text = CodeID
        With dgvList
            .AutoGenerateColumns = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        dgvList.Focus()
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Both EndEdit calls push a pending checkbox edit into _dt so that GetChanges sees it.
        dgvList.EndEdit() : bds.EndEdit()
        Dim _Changes As DataTable = _dt.GetChanges(DataRowState.Modified)
        If _Changes IsNot Nothing Then
            ' Rows are saved one by one without a shared transaction. If one fails, the handler
            ' exits before AcceptChanges, so rows already written stay marked and are sent again
            ' on the next save.
            For Each _Row As DataRow In _Changes.Rows
                If JS_fExecuteNonQuery("CF_spUserAllow_Save", New String() {"@UserID", "@CFID", "@CodeID", "@IsRead", "@IsWrite", "@CreatorID"}, _
                        New Object() {_Row("UserID"), CFID, CodeID, _Row("IsRead"), _Row("IsWrite"), JS_UserID}, True) = False Then Exit Sub
            Next
        End If
        ' Marks all rows unchanged so the next save sends only new edits.
        _dt.AcceptChanges()
        JS_sAuditLog(MenuID, "Edit", CodeID, 0D)
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reloads from the database, dropping unsaved changes.
        DataLoad()
    End Sub
End Class
