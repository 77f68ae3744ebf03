' A Windows form derived from JS_Form: it declares the grid, tab, label, text box, combo and
' button controls, the setup, transaction, entry and stamp helpers, four working DataTables and
' three change-tracking flags. The constructor builds the layout, and Dispose releases the
' component container before handing off to the base form.
Imports Cyvotor.Libs
Imports Cyvotor.CZ.BLL
Imports Cyvotor.CZ.Common.Public
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PM_frmProductionPlan
    Inherits Cyvotor.Libs.JS_Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label10 As JS_Label
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As JS_TextBox
    Friend WithEvents JS_Label12 As JS_Label
    Friend WithEvents txtObjectName As JS_TextBox
    Friend WithEvents cmbiApp As JS_ComboEx
    Friend WithEvents cmbiStatus As JS_ComboEx
    Friend WithEvents cmbProfileID As JS_ComboEx
    Friend WithEvents JS_Label22 As JS_Label
    Friend WithEvents txtProfileName As JS_TextBox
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBar1 As JS_GridBar
    ''' <summary>
    ''' Created by its initializer, so the binding source already exists when InitializeComponent
    ''' runs.
    ''' </summary>
    Private WithEvents bds As New System.Windows.Forms.BindingSource

#Region "结构"
    Private _AP As New JS_APSetup
    Private _PM As New JS_PMSetup
    ''' <summary>
    ''' These three helpers are constructed from MenuID during field initialization, which runs
    ''' after the base constructor but before InitializeComponent.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)

    ''' <summary>
    ''' All four tables start empty rather than Nothing, so code can read their rows before any data
    ''' is loaded.
    ''' </summary>
    Private _dtList As New DataTable
    Private _dtF As New DataTable
    Private _dtP As New DataTable
    Private _dtM As New DataTable

    ''' <summary>
    ''' Every flag starts False until code sets it.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False   '正在数量自动平衡计算...
    Private _IsFChange As Boolean = False
    Private _IsPChange As Boolean = False
#End Region

    Private btnStatus As Cyvotor.Libs.JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' components throws.
        Try
            ' Components are released only on an explicit dispose, not during finalization, and
            ' only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
