' Partial form class inheriting JS_Form that declares the form's controls (check boxes, combo
' boxes, text boxes, a grid with grid bars, toolbar buttons and numeric up-downs) as WithEvents
' fields. It also holds per-form state: setup and helper objects, three DataTables, a
' BindingSource and three Boolean flags. The constructor calls InitializeComponent, and Dispose
' releases the component container before disposing the base form.
Imports Cyvotor.Libs
Imports Cyvotor.ALL.All_Cls
Imports JPA = Cyvotor.ALL.ALL_PrintArise
Imports COST = Cyvotor.ALL.All_Calc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OM_frmProcessingFinished
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to whatever control is assigned to
    ''' each field; assigning a new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents chkIsPost As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHadOV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label36 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvS As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem8 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents mnuClearM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarS As Cyvotor.Libs.JS_GridBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarF As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnIRS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

    ''' <summary>
    ''' Field initializers run after the base JS_Form constructor and before InitializeComponent, so
    ''' _Trans, _Entry and _Stamp receive whatever MenuID holds at that moment.
    ''' </summary>
    Private _AP As New JS_APSetup
    Private _OM As New JS_OMSetup
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    Private _dtList As New DataTable
    Private _dtF As New DataTable
    Private _dtM As New DataTable
    ''' <summary>
    ''' Declared WithEvents so Handles clauses on bds events connect without explicit AddHandler
    ''' calls.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' These three flags all start False for each new form instance.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private _IsFChange As Boolean = False
    Private btnStatus As JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Only an explicit Dispose (disposing True) releases the container; a finalizer call
            ' passes False and skips these managed objects.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
