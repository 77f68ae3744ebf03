' Declares the designer half of a data-entry form built on JS_Form: a grid, tab panels, check
' boxes, numeric inputs, labels and toolbar buttons, all exposed as WithEvents fields so handlers
' can bind to them with Handles. The constructor builds the controls, and Dispose releases the
' designer's component container before handing off to the base form. Private fields hold the
' form's working state: helper objects created from MenuID, two Boolean flags, four DataTables, a
' BindingSource and a level counter.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.JS_Base
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PM_frmProductionNorm
    Inherits JS_Form

    ''' <summary>
    ''' Calling InitializeComponent here assigns the WithEvents control fields, which stay Nothing
    ''' until then, so no code may touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still disposes itself even if disposing the
        ' component container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, where disposing is
            ' True, and only when the container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvScrap As Libs.JS_GridX
    Friend WithEvents tabS As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtInvUMID As Libs.JS_TextBox
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabF2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel2 As Libs.JS_Panel
    Friend WithEvents chkIsSize As Libs.JS_CheckBox
    Friend WithEvents chkIsColor As Libs.JS_CheckBox
    Friend WithEvents stlChild As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnCopy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkIsFGood As Libs.JS_CheckBox
    Friend WithEvents nudScrapPer As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents btnAR1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAR2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopyCS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDown As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabRemarks As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtRemarks As Libs.JS_TextBox
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudFactor1 As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label10 As Libs.JS_Label
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents txtVolUMID As Libs.JS_TextBox
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents nudFactor2 As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Libs.JS_Label
    Friend WithEvents lblStageID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_GridBar1 As Libs.JS_GridBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnStage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopySize As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopyColor As DevComponents.DotNetBar.ButtonItem

    Private _AP As New JS_APSetup
    ''' <summary>
    ''' Field initializers run before the constructor body, so these three helpers read MenuID at
    ''' creation time, before InitializeComponent runs.
    ''' </summary>
    Private _Stamp As New JS_Stamp(MenuID)
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Private _IsCalculating As Boolean = False
    Private _ControlCreated As Boolean = False
    ''' <summary>
    ''' The four tables are created empty with the instance, so they are never Nothing, even before
    ''' any data is loaded.
    ''' </summary>
    Private _dtList As New DataTable
    Private _dtMaterial As New DataTable
    Private _dtCost As New DataTable
    Private _dtScrap As New DataTable

    ''' <summary>
    ''' WithEvents lets methods handle the binding source's events through Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private btnStatus As JS_StatusButton
    Private _RightAlignFileSizeStyle As New DevComponents.DotNetBar.ElementStyle
    Private iLevel As Integer

End Class
