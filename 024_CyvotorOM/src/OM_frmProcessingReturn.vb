' A partial Windows Forms class that inherits JS_Form, holding setup and helper objects, three
' empty data tables, a binding source, state flags and designer-declared controls. Dispose
' releases the designer's component container before base disposal.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OM_frmProcessingReturn
    Inherits Cyvotor.Libs.JS_Form

    Private _AP As New Libs.JS_APSetup
    Private _PM As New Libs.JS_OMSetup
    ''' <summary>
    ''' MenuID is read during field initialization, which runs after the base constructor but before
    ''' InitializeComponent in New.
    ''' </summary>
    Private _Trans As New Libs.JS_Trans(MenuID)
    Private _Entry As New Libs.JS_Entry(MenuID)
    Private _Stamp As New Libs.JS_Stamp(MenuID)


    ''' <summary>
    ''' All three tables start empty with no columns.
    ''' </summary>
    Private _dtList As New DataTable
    Private _dtF As New DataTable
    Private _dtM As New DataTable

    ''' <summary>
    ''' WithEvents lets Handles clauses wire to this BindingSource's events.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    ''' <summary>
    ''' All state flags start False.
    ''' </summary>
    Private _IsCalculating As Boolean = False

    Private _IsFChange As Boolean = False

    Private btnStatus As Libs.JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' Components are disposed only when disposing is True, so the finalizer path leaves
            ' managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these toolbar items' events.
    ''' </summary>
    Friend WithEvents btnAlloF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnIRS As DevComponents.DotNetBar.ButtonItem
End Class
