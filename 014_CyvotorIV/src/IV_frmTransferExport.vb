' Declares the form's controls, helper objects, two data tables, a binding source and state flags,
' plus the constructor and disposal shared with the other part of this partial class.
Imports Cyvotor.Libs
Imports Cyvotor.AP
Imports Cyvotor.Libs.ValueHelper
Imports DevComponents.DotNetBar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IV_frmTransferExport
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnConfirm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtTransporterName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbTransporterID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

    Private _AP As New Cyvotor.Libs.JS_APSetup()
    Private _IV As New Cyvotor.Libs.JS_IVSetup()
    ''' <summary>
    ''' Field initializers run before the constructor body, so MenuID is read here, ahead of
    ''' InitializeComponent.
    ''' </summary>
    Private _Trans As New Cyvotor.Libs.JS_Trans(MenuID)
    Private _Entry As New Cyvotor.Libs.JS_Entry(MenuID)
    Private _Stamp As New Cyvotor.Libs.JS_Stamp(MenuID)
    Private _dt As New DataTable()
    Private _dtD As New DataTable()
    ''' <summary>
    ''' WithEvents lets handlers in this class subscribe to bds events through Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource()
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally still calls MyBase.Dispose if components.Dispose throws.
        Try
            ' components is released only when disposing is True, so a finalizer call leaves
            ' managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
