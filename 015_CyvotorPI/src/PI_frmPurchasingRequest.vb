' Holds the form's control references and its working state: helper objects built from MenuID,
' three DataTables, a BindingSource and two Boolean flags. The constructor creates the controls
' through InitializeComponent. Dispose releases the component container before the base form tears
' itself down.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PI_frmPurchasingRequest
    Inherits Cyvotor.Libs.JS_Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so base
        ' cleanup is never skipped.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), not
            ' from finalization, and only when it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbExecutorID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbContractID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtExecutorName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnPB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Panel4 As Cyvotor.Libs.JS_Panel
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvObj As Cyvotor.Libs.JS_Grid
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblPBID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBar1 As Cyvotor.Libs.JS_GridBar
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiPRType As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents btnAllo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSMP As DevComponents.DotNetBar.ButtonItem

    Dim _AP As New Libs.JS_APSetup
    Dim _PI As New Libs.JS_PISetup
    ''' <summary>
    ''' These three helpers are built with MenuID during field initialization, which in VB runs
    ''' after the base constructor and before the rest of New, so they take whatever MenuID holds at
    ''' that moment.
    ''' </summary>
    Dim _Trans As New Libs.JS_Trans(MenuID)
    Dim _Entry As New Libs.JS_Entry(MenuID)
    Dim _Stamp As New Libs.JS_Stamp(MenuID)

    Dim _dtList As New DataTable
    Dim _dtDetail As New DataTable
    Dim _dtObj As New DataTable
    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to the binding source's events
    ''' through Handles clauses.
    ''' </summary>
    Dim WithEvents bds As New BindingSource
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    ''' <summary>
    ''' Declared without New, so it stays Nothing until some other code assigns it.
    ''' </summary>
    Dim btnStatus As JS_StatusButton

    ''' <summary>
    ''' InitializeComponent must run first so every control field above is non-null before use.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
