' Shows the settings held by one JS_OMSetup object and writes edits back to it. Load and Undo
' refill the controls through DataLoad, Edit sets Status to 3, and Save copies the controls into
' the object and reloads only if its Save returns True.
Imports Cyvotor.Libs
Public Class OM_frmSetup
    ''' <summary>
    ''' The one instance that every handler reads from and writes to.
    ''' </summary>
    Dim _OM As New JS_OMSetup

    Private Sub DataLoad()
        chkIsOMNonePP.Checked = _OM.IsOMNonePP
        chkIsAllowOMChangeF.Checked = _OM.IsAllowOMChangeF
        chkIsAllowOMChangeM.Checked = _OM.IsAllowOMChangeM
        chkIsAllowOFQtyEditM.Checked = _OM.IsAllowOFQtyEditM
        chkIsColorOM.Checked = _OM.IsColorOM
        chkIsOMPrice.Checked = _OM.IsOMPrice
        nudiDenyEarlyDay.Value = _OM.iDenyEarlyDay
        nudiDenyOverDay.Value = _OM.iDenyOverDay
        chkIsDenyOEOverOM.Checked = _OM.IsDenyOEOverOM
        chkIsDenyOFOverOM.Checked = _OM.IsDenyOFOverOM

        'Change Status:=
        Status = 1
        nudiDenyEarlyDay.Minimum = 0
        nudiDenyOverDay.Minimum = 0
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        _OM.IsOMNonePP = chkIsOMNonePP.Checked
        _OM.IsAllowOMChangeF = chkIsAllowOMChangeF.Checked
        _OM.IsAllowOMChangeM = chkIsAllowOMChangeM.Checked
        _OM.IsAllowOFQtyEditM = chkIsAllowOFQtyEditM.Checked
        _OM.IsColorOM = chkIsColorOM.Checked
        _OM.IsOMPrice = chkIsOMPrice.Checked
        ' The spinner Minimum of 0 set in DataLoad keeps these two counts from going negative
        ' through the form.
        _OM.iDenyEarlyDay = nudiDenyEarlyDay.Value
        _OM.iDenyOverDay = nudiDenyOverDay.Value
        _OM.IsDenyOEOverOM = chkIsDenyOEOverOM.Checked
        _OM.IsDenyOFOverOM = chkIsDenyOFOverOM.Checked

        If _OM.Save Then
            DataLoad()
        End If
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reads _OM's current properties, so after a Save that returned False they still hold the
        ' values copied from the controls.
        DataLoad()
    End Sub

    Private Sub CB_frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DataLoad()
    End Sub
End Class
