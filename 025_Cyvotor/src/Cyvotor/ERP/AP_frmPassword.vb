' Lets the signed-in user change their password. The old password is checked against the stored
' salt and hash, then the new password is validated, saved, and audit-logged.
Imports Cyvotor.Libs

Namespace Cyvotor.ERP
Public Class AP_frmPassword
    Inherits JS_Form
    Private Sub AP_frmPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the session's user name and puts focus on the old-password box first.
        txtUserName.Text = Common.JS_UserName
        JS_ActionBar1.EditEnable = True
        JS_ActionBar1.CloseEnable = True
        CloseButton = True
        txtPassOld.Focus()
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Clears error marks left by an earlier attempt.
        Common.AP_Err.Clear()
        Dim _Salt As JS_Encryp
        Dim dt As DataTable = New DataTable
        Dim strSQL As String = "SELECT UserPass, UserSalt FROM AP_tblUserList WHERE (UserID=@UserID)"
        dt = Cyvotor.Libs.Data.JS_fReturnDataTable(strSQL, New String() {"@UserID"}, New Object() {Common.JS_UserID}, False)
        ' Uses the first row, so a row for this UserID is expected; its salt seeds the verifier
        ' for the stored UserPass.
        _Salt = New JS_Encryp(CType(dt.Rows(0).Item("UserSalt"), String))
        If Not _Salt.VerifyCode(CStr(txtPassOld.Text), CType(dt.Rows(0).Item("UserPass"), String)) Then
            Common.AP_Err.SetError(txtPassOld, "Mật khẩu cũ không đúng.")
            txtPassOld.Focus()
            Exit Sub
        End If
        ' Checks run in order (old password, confirmation, length); the first failure marks its
        ' field and stops.
        If Not txtPass1.Text.Equals(txtPass2.Text) Then
            Common.AP_Err.SetError(txtPass2, "Mật khẩu xác nhận không khớp.")
            txtPass2.Focus()
            Exit Sub
        End If
        ' "abc12" (5 characters) is rejected; "abc123" passes.
        If txtPass1.Text.ToString.Length < 6 Then
            Common.AP_Err.SetError(txtPass1, "Mật khẩu tối thiểu phải 6 ký tự.")
            txtPass1.Focus()
            Exit Sub
        End If
        ' Saving and the audit log happen only after every check has passed.
        Subs.JS_sUserPassSave(Common.JS_UserID, CStr(txtPass1.Text))
        Subs.JS_sAuditLog("APP", "PWD", Common.JS_UserID, 0)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace
