' Declares the form's toolbar buttons, labels, text boxes, combo boxes and two JS_GridX grids as
' WithEvents fields, plus a binding source, setup and entry helper objects and the DataTables the
' form's logic works with. Dispose releases the component container before the base form, and the
' constructor runs InitializeComponent to create the controls.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PM_frmProductionMaterial
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base JS_Form still disposes if releasing the components
        ' throws; the container is touched only on an explicit Dispose (disposing True), not
        ' during finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbiApp As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbiStatus As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnSO As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvP As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvM As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem7 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnCalcM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMAV As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarM As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnPAV As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPMF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAllF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPMM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAllM As DevComponents.DotNetBar.ButtonItem

#Region " ** Khai bao bien va ham khoi tao form ** "

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can react to the binding source's events.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private _AP As New JS_APSetup
    Private _PM As New JS_PMSetup
    ''' <summary>
    ''' MenuID is read while these field initializers run, which is before the body of New calls
    ''' InitializeComponent, so each helper gets the value MenuID has at that moment.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' These tables start empty rather than Nothing, so code that reads them before any load sees
    ''' zero rows instead of a null reference.
    ''' </summary>
    Private _dtList As New DataTable
    Private _dtF As New DataTable
    Private _dtP As New DataTable
    Private _dtM As New DataTable
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private _IsFChange As Boolean = False
    Private _IsPChange As Boolean = False
    Private btnStatus As JS_StatusButton

    ''' <summary>
    ''' Until InitializeComponent runs, the WithEvents control fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

End Class
