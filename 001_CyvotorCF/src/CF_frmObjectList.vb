' Designer-side half of a partial Windows Forms class built on JS_Form. It declares the form's
' controls: combo boxes for department, payment, debt account, nation, zone, province, user and
' five ACode values, along with text boxes, check boxes, labels, group boxes and buttons. The
' constructor builds them through InitializeComponent, and Dispose tears down the designer's
' component container before the base form. It also keeps a DataTable, a BindingSource and a
' BackgroundWorker for the form's other code to use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CF_frmObjectList
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, so no
    ''' control may be touched before this call. Assigning a WithEvents field is also what attaches
    ''' any Handles-clause handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's disposal run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' must not be touched. When components is Nothing, there is nothing to release.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base disposal runs last, after the child components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbDepartmentID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbPaymentID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtPayAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbNationID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbZoneID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbProvinceID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label27 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label28 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtBuyEmail As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtBuyMobile As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtBuyer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label30 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label31 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label32 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_GroupBox2 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsOversea As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtInvSeri As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label29 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label33 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsBorrow As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyPayment As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenySelling As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnAllow As Cyvotor.Libs.JS_Button
    Friend WithEvents txtSwiftCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbUserID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label

    ''' <summary>
    ''' As a Boolean field it starts as False when the form is constructed.
    ''' </summary>
    Private _ControlCreated As Boolean

    ''' <summary>
    ''' Created by the field initializer before the constructor body runs, so it is never Nothing.
    ''' It starts with no columns or rows.
    ''' </summary>
    Dim _dt As New DataTable
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Declared WithEvents so that DoWork, ProgressChanged and RunWorkerCompleted can be handled
    ''' through Handles clauses. DoWork runs on a thread-pool thread, so it must not touch the
    ''' controls above.
    ''' </summary>
    Private WithEvents bwk As New System.ComponentModel.BackgroundWorker
End Class
