' Shows a JS_Email's settings in the form's controls and writes edited values back to it. Load,
' Undo and a successful Save all call DataLoad, which creates a new JS_Email, fills the controls
' and sets the action bar status to 1; Edit sets it to 3.
Imports Cyvotor.Libs

Public Class AP_frmEmailCFG

    ''' <summary>
    ''' Replaced on every DataLoad call, so Save writes into the instance from the latest load.
    ''' </summary>
    Dim _Email As JS_Email

    Private Sub AP_frmEmailCFG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataLoad()
    End Sub

    Private Sub DataLoad()
        _Email = New JS_Email
        With _Email
            txtUserName.Text = .UserName
            txtEmailName.Text = .EmailName
            txtEmailAddress.Text = .EmailAddress
            txtEmailUser.Text = .EmailUser
            txtEmailPass.Text = .EmailPass
            txtEmailHost.Text = .EmailHost
            nudEmailPort.Value = .EmailPort
            chkIsSSL.Checked = .IsSSL
        End With
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Only the password passes through EnCodeASCI before storing; UserName is displayed but
        ' never written back.
        Dim strPass As String = Cyvotor.Libs.Common.AP_Code.EnCodeASCI(txtEmailPass.Text)
        With _Email
            .EmailName = txtEmailName.Text
            .EmailAddress = txtEmailAddress.Text
            .EmailUser = txtEmailUser.Text
            .EmailPass = strPass
            .EmailHost = txtEmailHost.Text
            .EmailPort = nudEmailPort.Value
            .IsSSL = chkIsSSL.Checked
            ' If Save returns False, nothing reloads and the edited values stay on screen.
            If .Save Then DataLoad()
        End With
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

End Class
