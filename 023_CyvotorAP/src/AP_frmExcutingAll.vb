Imports Cyvotor.Libs

''' <summary>
''' Runs the statements typed in the box against the current database and shows the rows the last
''' one returns. Each run is written to the audit log.
''' </summary>
Public Class AP_frmExcutingAll
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        JS_ActionBar1.Status = 0
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        If txtSQL.Text.Trim() = "" Then Exit Sub
        If Funs.JS_fMsgBox("Anh/Chị có chắc chắn muốn THỰC HIỆN câu lệnh này?", MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = DialogResult.No Then Exit Sub
        dgvList.DataSource = Data.JS_fReturnDataTable(txtSQL.Text, False)
        Subs.JS_sAuditLog(MenuID, "Run", "", 0)
    End Sub
End Class
