' Shows a group of setup flags and day limits on a form and writes them back. Every path ends in
' DataLoad, which copies each property of the shared settings object into its control and sets
' Status to 1. Saving copies the controls back into that object and reloads only if its Save call
' succeeds. Undo swaps in a new object first, and Edit only sets Status to 3.
Imports Cyvotor.Libs
Public Class PM_frmSetup

    ''' <summary>
    ''' One settings object backs load and save; undo reads a fresh instance so the stored values
    ''' are shown again.
    ''' </summary>
    Private _PM As New JS_PMSetup

    ''' <summary>
    ''' Load, a successful save and undo all end here, so this is the only place Status returns to
    ''' 1.
    ''' </summary>
    Private Sub DataLoad()
        chkIsPBClosedSO.Checked = _PM.IsPBClosedSO
        chkIsPPAutoClose.Checked = _PM.IsPPAutoClose
        chkIsPPClosedSO.Checked = _PM.IsPPClosedSO
        chkIsPMAutoClose.Checked = _PM.IsPMAutoClose
        chkIsPMClosedSO.Checked = _PM.IsPMClosedSO
        chkIsPPNoneSO.Checked = _PM.IsPPNoneSO
        chkIsPMNonePP.Checked = _PM.IsPMNonePP
        chkIsAllowPMChangeF.Checked = _PM.IsAllowPMChangeF
        chkIsAllowPMChangeM.Checked = _PM.IsAllowPMChangeM
        chkIsPMDPlusScrapPer.Checked = _PM.IsPMDPlusScrapPer
        chkIsColorPP.Checked = _PM.IsColorPP
        chkIsColorPM.Checked = _PM.IsColorPM
        chkIsPP2PM4PF.Checked = _PM.IsPP2PM4PF
        chkIsNoneCheckMI.Checked = _PM.IsNoneCheckMI
        chkIsAllowLessZero.Checked = _PM.IsAllowLessZero
        chkIsDetailM2F.Checked = _PM.IsDetailM2F
        chkIsNoneM.Checked = _PM.IsNoneM
        nudPMJ.Value = _PM.iPMJ
        nudiDenyEarlyDay.Value = _PM.iDenyEarlyDay
        nudiDenyOverDay.Value = _PM.iDenyOverDay
        chkIsDenyPPOverSO.Checked = _PM.IsDenyPPOverSO
        chkIsDenyPMOverPP.Checked = _PM.IsDenyPMOverPP
        chkIsDenyMEOverPM.Checked = _PM.IsDenyMEOverPM
        chkIsDenyPFOverPM.Checked = _PM.IsDenyPFOverPM
        ' The ranges are applied after the values, on each load. nudPMJ then limits the user to 0,
        ' 1 or 2, and both day boxes get a floor of zero.
        nudiDenyEarlyDay.Minimum = 0
        nudiDenyOverDay.Minimum = 0
        nudPMJ.Minimum = 0
        nudPMJ.Maximum = 2
        Status = 1
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Edits go into the same object DataLoad read, so they stay there even if Save later
        ' fails.
        _PM.IsPBClosedSO = chkIsPBClosedSO.Checked
        _PM.IsPPAutoClose = chkIsPPAutoClose.Checked
        _PM.IsPPClosedSO = chkIsPPClosedSO.Checked
        _PM.IsPMAutoClose = chkIsPMAutoClose.Checked
        _PM.IsPMClosedSO = chkIsPMClosedSO.Checked
        _PM.IsPPNoneSO = chkIsPPNoneSO.Checked
        _PM.IsPMNonePP = chkIsPMNonePP.Checked
        _PM.IsAllowPMChangeF = chkIsAllowPMChangeF.Checked
        _PM.IsAllowPMChangeM = chkIsAllowPMChangeM.Checked
        _PM.IsPMDPlusScrapPer = chkIsPMDPlusScrapPer.Checked
        _PM.IsColorPP = chkIsColorPP.Checked
        _PM.IsColorPM = chkIsColorPM.Checked
        _PM.IsPP2PM4PF = chkIsPP2PM4PF.Checked
        _PM.iPMJ = nudPMJ.Value
        _PM.IsDetailM2F = chkIsDetailM2F.Checked
        _PM.IsNoneCheckMI = chkIsNoneCheckMI.Checked
        _PM.IsAllowLessZero = chkIsAllowLessZero.Checked
        _PM.IsNoneM = chkIsNoneM.Checked
        _PM.iDenyEarlyDay = nudiDenyEarlyDay.Value
        _PM.iDenyOverDay = nudiDenyOverDay.Value
        _PM.IsDenyPPOverSO = chkIsDenyPPOverSO.Checked
        _PM.IsDenyPMOverPP = chkIsDenyPMOverPP.Checked
        _PM.IsDenyMEOverPM = chkIsDenyMEOverPM.Checked
        _PM.IsDenyPFOverPM = chkIsDenyPFOverPM.Checked
        ' On failure nothing reloads, so the edits remain on screen and Status keeps its value.
        If _PM.Save Then DataLoad()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' A new object also drops edits that a failed save already copied into the old one.
        _PM = New JS_PMSetup
        DataLoad()
    End Sub
#Region "Overrides"
    Private Sub CB_frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the controls when the form first opens.
        DataLoad()
    End Sub

#End Region

End Class
