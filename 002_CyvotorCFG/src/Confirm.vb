Imports Cyvotor.Libs
''' <summary>
''' Asks the user for a confirmation code. The edit action accepts either a code built from the
''' current minute or a fixed code, then sets the shared Common.JS_IsWelvoTro flag and the dialog
''' result.
''' </summary>
Public Class Confirm

    Private Sub Confirm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Status = 1
        Me.CanEdit = True
        txtConfirm.Focus()
    End Sub


    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' The expected code changes every minute, so a code typed just before the minute turns
        ' over is rejected.
        Dim strConfirm As String = "06" & Now.ToString("yyMMddHHmm") & "60"
        Dim strConfirmCyvotor As String = "YOUR_MASTER_CODE"

        If txtConfirm.Text.Equals(strConfirm) OrElse txtConfirm.Text.Equals(strConfirmCyvotor) Then
            Common.JS_IsWelvoTro = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' On a mismatch the input is cleared and DialogResult None keeps the dialog open for
            ' another try.
            txtConfirm.Text = ""
            Common.JS_IsWelvoTro = False
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If

    End Sub

End Class
