' Inventory setup settings are shown and edited through a form backed by one JS_IVSetup object.
' DataLoad copies its values into text boxes, a unit combo and checkboxes, and the Save handler
' copies them back. On load the unit combo's list is filled first, and then DataLoad runs.
Option Explicit On
Imports Cyvotor.Libs
Imports System.Drawing
Imports System
Public Class IV_frmSetup
    Inherits JS_Form

    ''' <summary>
    ''' Created in the constructor, so it exists before Load runs DataLoad.
    ''' </summary>
    Private _IV As JS_IVSetup
    Sub New()
        _IV = New JS_IVSetup
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "FillData"
    Private Sub DataLoad()
        Me.txtInvForm.Text = _IV.InvForm
        Me.txtInvSeri.Text = _IV.InvSeri
        Me.cmbStdUMID.Text = _IV.StdUMID
        Me.chkIsAllowTE.Checked = _IV.IsAllowTE
        Me.chkIsAllowTI.Checked = _IV.IsAllowTI
        Me.chkIsConfirmIT.Checked = _IV.IsConfirmIT
        Me.chkIsIM.Checked = _IV.IsIM
        Me.chkIsCalcAVG.Checked = _IV.IsCalcAVG
        Me.chkIsAlerts.Checked = _IV.IsAlerts
        ' Every refill ends by setting Status to 1, whether it follows load, undo or a successful
        ' save.
        Me.Status = 1
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.Status = 3
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        _IV.InvForm = Me.txtInvForm.Text
        _IV.InvSeri = Me.txtInvSeri.Text
        _IV.StdUMID = Me.cmbStdUMID.Text
        _IV.IsAllowTE = Me.chkIsAllowTE.Checked
        _IV.IsAllowTI = Me.chkIsAllowTI.Checked
        _IV.IsConfirmIT = Me.chkIsConfirmIT.Checked
        _IV.IsIM = Me.chkIsIM.Checked
        _IV.IsCalcAVG = Me.chkIsCalcAVG.Checked
        _IV.IsAlerts = Me.chkIsAlerts.Checked
        ' If Save returns False, the controls keep the edits and Status stays unchanged.
        If _IV.Save Then
            DataLoad()
        End If
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo rereads the current _IV properties rather than fetching fresh values.
        DataLoad()
    End Sub
#End Region
    Private Sub CB_frmSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled before DataLoad assigns cmbStdUMID.Text.
        ComboCF.JS_sCFUMList(Me.cmbStdUMID, "", True)
        DataLoad()
    End Sub
End Class
