''' <summary>
''' Shows sales settings held in one Libs.JS_SISetup object and writes them back to it. On form load
''' and on Undo, DataLoad copies each of the object's values into a check box, numeric box or text
''' box, then sets Status to 1 and the numeric ranges. Edit only sets Status to 3. Save copies every
''' control back onto the same object, calls its Save, and redisplays through DataLoad only when
''' that call returns True.
''' </summary>
Public Class SI_frmSetup
    Inherits Libs.JS_Form
    '**********************************************************************************
    '   Class       : SI_frmSetup
    '   Purpose     : Thiết lập thông số
    '   Date        : 16/04/2011
    '**********************************************************************************

#Region "Properties"
    ''' <summary>
    ''' DataLoad and the Save handler both go through this one instance, so the screen and the
    ''' object are kept in step only by those two paths.
    ''' </summary>
    Private _SI As New Libs.JS_SISetup
#End Region

#Region "Contructor"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Procedures"
    Private Sub DataLoad()
        With Me
            .chkIsSQAutoClose.Checked = _SI.IsSQAutoClose
            .chkIsSOAutoClose.Checked = _SI.IsSOAutoClose
            .chkIsColorSO.Checked = _SI.IsColorSO
            .chkIsPriceMatrixSO.Checked = _SI.IsPriceMatrixSO
            .chkIsPriceMatrixSI.Checked = _SI.IsPriceMatrixSI
            .chkIsDiscMatrixSO.Checked = _SI.IsDiscMatrixSO
            .chkIsDiscMatrixSI.Checked = _SI.IsDiscMatrixSI
            .chkIsLockedPrice.Checked = _SI.IsLockedPrice
            .chkIsLockedDisc.Checked = _SI.IsLockedDisc
            .nudiDenyEarlyDay.Value = _SI.iDenyEarlyDay
            .nudiDenyOverDay.Value = _SI.iDenyOverDay
            .chkIsDenySIOverSO.Checked = _SI.IsDenySIOverSO
            .nudiDebtLimit.Value = _SI.iDebtLimit
            .nudiDebtOverDue.Value = _SI.iDebtOverDue


            Me.txtInvForm.Text = _SI.InvForm
            Me.txtInvCode.Text = _SI.InvCode
            Me.txtInvSeri.Text = _SI.InvSeri
            Me.txtInvFormEX.Text = _SI.InvFormEX
            Me.txtInvCodeEX.Text = _SI.InvCodeEX
            Me.txtInvSeriEX.Text = _SI.InvSeriEX

            ' The ranges are applied after the values are loaded. Both debt boxes accept 0 to 3,
            ' while the two day boxes only get a lower bound of 0.
            .Status = 1
            .nudiDenyEarlyDay.Minimum = 0
            .nudiDenyOverDay.Minimum = 0
            .nudiDebtLimit.Minimum = 0
            .nudiDebtLimit.Maximum = 3
            .nudiDebtOverDue.Minimum = 0
            .nudiDebtOverDue.Maximum = 3
        End With
    End Sub

#End Region

#Region "Events"

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        With Me
            _SI.IsSQAutoClose = .chkIsSQAutoClose.Checked
            _SI.IsSOAutoClose = .chkIsSOAutoClose.Checked
            _SI.IsColorSO = .chkIsColorSO.Checked
            _SI.IsPriceMatrixSO = .chkIsPriceMatrixSO.Checked
            _SI.IsPriceMatrixSI = .chkIsPriceMatrixSI.Checked
            _SI.IsDiscMatrixSO = .chkIsDiscMatrixSO.Checked
            _SI.IsDiscMatrixSI = .chkIsDiscMatrixSI.Checked
            _SI.IsLockedPrice = .chkIsLockedPrice.Checked
            _SI.IsLockedDisc = .chkIsLockedDisc.Checked
            _SI.iDenyEarlyDay = .nudiDenyEarlyDay.Value
            _SI.iDenyOverDay = .nudiDenyOverDay.Value
            _SI.IsDenySIOverSO = .chkIsDenySIOverSO.Checked
            _SI.iDebtLimit = .nudiDebtLimit.Value
            _SI.iDebtOverDue = .nudiDebtOverDue.Value


            _SI.InvForm = Me.txtInvForm.Text
            _SI.InvCode = Me.txtInvCode.Text
            _SI.InvSeri = Me.txtInvSeri.Text
            _SI.InvFormEX = Me.txtInvFormEX.Text
            _SI.InvCodeEX = Me.txtInvCodeEX.Text
            _SI.InvSeriEX = Me.txtInvSeriEX.Text
        End With

        ' When Save returns False nothing is reloaded, so the edited values stay on screen even
        ' though _SI already holds them.
        If _SI.Save() Then
            DataLoad()
        End If

    End Sub

    ''' <summary>
    ''' Redisplays whatever _SI currently returns. After a failed save, that includes the values the
    ''' Save handler copied into it.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

    Private Sub CB_frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DataLoad()
    End Sub

#End Region

End Class
