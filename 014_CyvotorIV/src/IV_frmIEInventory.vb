' Partial half of an inventory form built on JS_Form, holding its designer-declared controls,
' disposal logic and private working state. Field initializers run first: after the base JS_Form
' constructor, before the constructor body, which then calls InitializeComponent to build and lay
' out the controls. The helper objects, the two DataTables and the BindingSource are created once
' per form instance and live as long as the form.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Cyvotor.Libs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IV_frmIEInventory
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still releases its own resources even if disposing
        ' the component container throws.
        Try
            ' disposing is False when the runtime finalizer calls this, and managed components
            ' must not be touched then; components stays Nothing when the designer added no
            ' container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, so the base JS_Form cleanup is never skipped.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on these control fields lets methods use Handles clauses; reassigning a field
    ''' moves those handlers to the new control automatically.
    ''' </summary>
    Friend WithEvents txtiDataName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVenObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtDevName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevShipper As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevReceiver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevTruck As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnIRS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtDevDriver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBOM1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBOM2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnIST As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPMA As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsFixedCost As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtSystemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnConfirm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblPMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtTransporterName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label51 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbTransporterID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

    Private _AP        As JS_APSetup = New JS_APSetup
    ''' <summary>
    ''' MenuID is read while field initializers run, after the base JS_Form constructor but before
    ''' InitializeComponent, so these helpers get whatever value the base construction left in it.
    ''' </summary>
    Private _Trans     As JS_Trans = New JS_Trans(MenuID)
    Private _Entry     As JS_Entry = New JS_Entry(MenuID)
    Private _Stamp     As JS_Stamp = New JS_Stamp(MenuID)

    ''' <summary>
    ''' Both tables start as empty non-Nothing instances.
    ''' </summary>
    Private _dt        As DataTable = New DataTable
    Private _dtD       As DataTable = New DataTable
    ''' <summary>
    ''' Declared WithEvents so its events, such as position changes, can be handled with Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents bds As BindingSource = New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating  As Boolean = False
    ''' <summary>
    ''' Declared without WithEvents and without an initializer, so it is Nothing until assigned, and
    ''' its events need AddHandler.
    ''' </summary>
    Private btnStatus As Cyvotor.Libs.JS_StatusButton

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since it creates every
    ''' designer control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
