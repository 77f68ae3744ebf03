' Partial declaration of a form built on JS_Form, holding its designer-managed component
' container, grid and toolbar controls, and the private setup objects, data tables, binding source
' and boolean flags shared with the rest of the class. Dispose releases the container before
' handing off to the base form.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.JS_GridX
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PM_frmProductionOrder : Inherits JS_Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, not during finalization, and
            ' only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally ensures the base form is still disposed even if releasing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsAllowLessZero As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabJob As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dgvJ As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_GridBarJ As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnCalcJ As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSMP As DevComponents.DotNetBar.ButtonItem

#Region "Declares"
    Private _AP As New JS_APSetup
    Private _PM As New JS_PMSetup
    ''' <summary>
    ''' Field initializers run before the constructor body, so MenuID is read here before
    ''' InitializeComponent is called.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)


    Private _dtList As New DataTable
    Private _dtF As New DataTable
    Private _dtM As New DataTable
    Private _dtJ As New DataTable

    Private btnStatus As JS_StatusButton

    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private _IsFChange As Boolean = False 

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
