' Edits a JS_PISetup settings object through check boxes and numeric fields. Load fills the
' controls from it, Edit sets Status to 3, Save copies the controls back and reloads only if Save
' succeeds, and Undo replaces the object with a new instance before reloading.
Imports System.Windows.Forms
Imports System.Drawing
Imports Cyvotor.Libs

Public Class PI_frmSetup

#Region " Khai bao bien "
	''' <summary>
	''' Undo swaps in a new instance, so handlers must always read the current field rather than
	''' keep an earlier reference.
	''' </summary>
	Private _PI As New JS_PISetup
#End Region

#Region " Xu ly su kien Form "
	Public Sub New()
		InitializeComponent()
	End Sub
#End Region

#Region " Khai bao ham Private "
	Private Sub DataLoad()
		chkIsPRAutoClose.Checked = _PI.IsPRAutoClose
		chkIsPOAutoClose.Checked = _PI.IsPOAutoClose
		chkIsPOClosedBySO.Checked = _PI.IsPOClosedBySO
		chkIsColorPO.Checked = _PI.IsColorPO
		chkIsColorPR.Checked = _PI.IsColorPR
		chkIsBuyPrice.Checked = _PI.IsBuyPrice
		nudiDenyOverDay.Value = _PI.iDenyOverDay
		nudiDenyEarlyDay.Value = _PI.iDenyEarlyDay
		chkIsDenyPIOverPO.Checked = _PI.IsDenyPIOverPO

		' Every load, including after a successful save or an undo, puts the form back to Status
		' 1.
		Status = 1
		nudiDenyOverDay.Minimum = 0
		nudiDenyEarlyDay.Minimum = 0
	End Sub
#End Region

#Region " Khai bao ham Protected "

#End Region

#Region " Khai bao ham Friend "

#End Region

#Region " Khai bao ham Public "

#End Region

#Region " Xu ly events Form control "
	Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
		Status = 3
	End Sub

	Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
		_PI.IsPRAutoClose = chkIsPRAutoClose.Checked
		_PI.IsPOAutoClose = chkIsPOAutoClose.Checked
		_PI.IsPOClosedBySO = chkIsPOClosedBySO.Checked
		_PI.IsColorPO = chkIsColorPO.Checked
		_PI.IsColorPR = chkIsColorPR.Checked
		_PI.IsBuyPrice = chkIsBuyPrice.Checked
		' Convert.ToInt32 rounds a Decimal to the nearest integer, with halves going to even, so
		' 2.5 becomes 2.
		_PI.iDenyOverDay = Convert.ToInt32(nudiDenyOverDay.Value)
		_PI.iDenyEarlyDay = Convert.ToInt32(nudiDenyEarlyDay.Value)
		_PI.IsDenyPIOverPO = chkIsDenyPIOverPO.Checked
		' When Save returns False the edited values stay on screen and Status is left as it was,
		' so the user can retry.
		If _PI.Save() Then DataLoad()
	End Sub

	Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
		' Reload the stored settings so Undo discards any values that were not saved.
		_PI = New JS_PISetup
		DataLoad()
	End Sub

	Private Sub CB_frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		DataLoad()
	End Sub
#End Region

End Class
