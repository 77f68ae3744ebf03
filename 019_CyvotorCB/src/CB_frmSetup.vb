' Edits the settings held in a JS_CBSetup object. DataLoad copies its values into the checkboxes
' and account combo, Save writes them back, and Undo discards edits by creating a new object. The
' form's Status marks the loaded state (1) and the edit state (3).
Imports Cyvotor.Libs
Imports Cyvotor.Libs.ComboCF
Public Class CB_frmSetup

    Dim _CB As New JS_CBSetup

#Region " DATA DISPLAY "
    Private Sub DataLoad()
        chkIsAllowOverDP.Checked = _CB.IsAllowOverDP
        chkIsAllowOverDR.Checked = _CB.IsAllowOverDR
        chkIsCBLessZero.Checked = _CB.IsCBLessZero
        chkIsDebtAPLessZero.Checked = _CB.IsDebtAPLessZero
        chkIsDebtARLessZero.Checked = _CB.IsDebtARLessZero
        chkIsDPAutoClose.Checked = _CB.IsDPAutoClose
        chkIsDRAutoClose.Checked = _CB.IsDRAutoClose
        chkIsShift.Checked = _CB.IsShift
        cmbDiscAcctID.Text = _CB.DiscAcctID
        ' Edit sets Status to 3, and reaching this line resets it to 1.
        Me.Status = 1 'Load
    End Sub
#End Region

#Region "JS_ActionBar"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.Status = 3
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        _CB.IsAllowOverDP = chkIsAllowOverDP.Checked
        _CB.IsAllowOverDR = chkIsAllowOverDR.Checked
        _CB.IsCBLessZero = chkIsCBLessZero.Checked
        _CB.IsDebtAPLessZero = chkIsDebtAPLessZero.Checked
        _CB.IsDebtARLessZero = chkIsDebtARLessZero.Checked
        _CB.IsDPAutoClose = chkIsDPAutoClose.Checked
        _CB.IsDRAutoClose = chkIsDRAutoClose.Checked
        _CB.IsShift = chkIsShift.Checked
        _CB.DiscAcctID = cmbDiscAcctID.Text
        ' A failed Save skips the reload, so the user's entries and the edit Status remain for
        ' another try.
        If _CB.Save Then DataLoad()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Unsaved changes exist only in the controls and _CB, so replacing both drops them.
        _CB = New JS_CBSetup
        DataLoad()
    End Sub
#End Region

    Private Sub CB_frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the list with accounts whose ID starts with 6 before DataLoad sets the combo's
        ' text.
        JS_sCFAccountList(cmbDiscAcctID, "(AccountID LIKE '6%')", True, True)
        DataLoad()
    End Sub

End Class
