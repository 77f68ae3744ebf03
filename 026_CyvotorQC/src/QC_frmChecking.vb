Imports Cyvotor.Trans
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports Cyvotor.FR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class QC_frmChecking
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if releasing the
        ' component list throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The container can also be Nothing when no component was added
            ' to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbQCTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnDel As Cyvotor.Libs.JS_Button
    Friend WithEvents btnPost As Cyvotor.Libs.JS_Button
    Friend WithEvents btnDocID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarS As Cyvotor.Libs.JS_GridBar

#Region "VARIABLE"
    ''' <summary>
    ''' These objects are created per window instance, after the base constructor and before
    ''' InitializeComponent runs, so they exist before any control does.
    ''' </summary>
    Private _Trans As New JS_Trans
    Private _QC As New QC_clsSetup
    Private _AP As New JS_APSetup
    Private _List As New QC_clsChecking
    Private _Detail As New QC_clsCheckingItem
    Private _Sub As New QC_clsCheckingSub
    ''' <summary>
    ''' A class-level Dim is Private and starts as False.
    ''' </summary>
    Dim _ControlCreated As Boolean
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, because the controls are
    ''' Nothing until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
