Imports Cyvotor.Libs
Namespace Cyvotor.ERP
''' <summary>
''' F9: opens a screen by its menu code (AP_tblMenuList.MenuID).
''' </summary>
Public Class AP_frmShortcut
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call txtMenuID.Focus()
        Call txtMenuID.SelectAll()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An unknown code clears the box for the next one; no message is shown.
        If txtMenuID.Text.Equals("") OrElse Not Data.JS_fExistID(txtMenuID.Text, "AP_tblMenuList", "MenuID") Then
            txtMenuID.Text = ""
            Exit Sub
        End If
        Call MenuERP.JS_MenuERP(txtMenuID.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
End Namespace
