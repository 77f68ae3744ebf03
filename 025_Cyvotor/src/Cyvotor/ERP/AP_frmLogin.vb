Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs

Namespace Cyvotor.ERP
''' <summary>
''' Sign-in: checks the user and password against AP_tblUserList (the hash of JS_Encryp with the user's salt, as
''' Subs.JS_sUserPassSave stores it), then sets the session (user, branch, language, rights, application) and loads
''' the defaults. The user, branch and language of the last session (local History) are offered first.
''' </summary>
Public Class AP_frmLogin
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUserID.Text = JS_fIsNull(JS_UserID, "")
        cboLang.SelectedItem = IIf(JS_Lang = "EG", "EG", "VN")
        BranchLoad()
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txtUserID.Text = "" Then txtUserID.Focus() Else txtPassword.Focus()
    End Sub

    ''' <summary>
    ''' The branch list is the one the user may read and write in (AP_ftBranchList of that user).
    ''' </summary>
    Private Sub BranchLoad()
        JS_UserID = txtUserID.Text
        ComboAP.JS_sAPBranchList(cboBranchID)
    End Sub

    Private Sub txtUserID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.Validated
        If Not txtUserID.Text.Equals(JS_UserID) Then BranchLoad()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Login() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function Login() As Boolean
        AP_Err.Clear()
        If Not txtUserID.Text.Equals(JS_UserID) Then BranchLoad()
        Dim dt As DataTable = JS_fReturnDataTable("SELECT UserID, UserName, UserPass, UserSalt, BranchID, IsAdmin, IsLocked, IsERP, IsSME, IsHRM " & _
                                                   "FROM AP_tblUserList WHERE (UserID=@UserID) AND (IsGroup=0)", _
                                                   New String() {"@UserID"}, New Object() {txtUserID.Text}, False)
        If dt.Rows.Count <= 0 Then
            AP_Err.SetError(txtUserID, "Tài khoản không tồn tại.") : txtUserID.Focus() : Return False
        End If
        Dim dr As DataRow = dt.Rows(0)
        If dr("IsLocked") Then
            AP_Err.SetError(txtUserID, "Tài khoản đã bị khóa.") : txtUserID.Focus() : Return False
        End If
        Dim _Salt As New JS_Encryp(JS_fIsNull(dr("UserSalt"), ""))
        If Not _Salt.VerifyCode(txtPassword.Text, JS_fIsNull(dr("UserPass"), "")) Then
            AP_Err.SetError(txtPassword, "Mật khẩu không đúng.") : txtPassword.Focus() : txtPassword.SelectAll() : Return False
        End If
        If cboBranchID.Text = "" Then cboBranchID.Text = JS_fIsNull(dr("BranchID"), "")
        If cboBranchID.Text = "" OrElse cboBranchID.FindStringExact(cboBranchID.Text) < 0 Then
            AP_Err.SetError(cboBranchID, "Anh/Chị không có quyền trên đơn vị này.") : cboBranchID.Focus() : Return False
        End If

        ' The application of the last session stays when it is licensed (AP_IsERP/AP_IsHRM/AP_IsSME) and the user
        ' may use it; else the first such one of ERP, SME and HRM.
        Dim _IsAllow() As Boolean = {AP_IsERP AndAlso dr("IsERP"), AP_IsHRM AndAlso dr("IsHRM"), AP_IsSME AndAlso dr("IsSME")}
        If AP_Application > 2 OrElse Not _IsAllow(AP_Application) Then
            If _IsAllow(ERP_Application.JS_ERP) Then
                AP_Application = ERP_Application.JS_ERP
            ElseIf _IsAllow(ERP_Application.JS_SME) Then
                AP_Application = ERP_Application.JS_SME
            ElseIf _IsAllow(ERP_Application.JS_HRM) Then
                AP_Application = ERP_Application.JS_HRM
            Else
                AP_Err.SetError(txtUserID, "Tài khoản không được sử dụng phần mềm này.") : Return False
            End If
        End If

        JS_UserID = dr("UserID")
        JS_UserName = JS_fIsNull(dr("UserName"), "")
        JS_BranchID = cboBranchID.Text
        JS_Lang = cboLang.SelectedItem
        JS_IsAdmin = dr("IsAdmin")
        ' An empty password signs in, and the main window then asks for a new one.
        App._IsChangePass = txtPassword.Text.Equals("")
        App.DefaultLoad()
        Return True
    End Function
End Class
End Namespace
