' Holds the designer-side half of a form based on JS_Form: its helper objects, the data tables and
' binding source the rest of the class works on, state flags, and its toolbar, numeric and
' grid-bar controls, with disposal of the designer component container.
Imports Cyvotor.Libs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PM_frmProductionFinished
    Inherits Cyvotor.Libs.JS_Form

#Region "khai báo"
    Dim _AP As New JS_APSetup
    Dim _PM As New JS_PMSetup
    ''' <summary>
    ''' MenuID is read while field initializers run, after the base constructor and before
    ''' InitializeComponent, so these helpers get the value the base set up by then.
    ''' </summary>
    Dim _Trans As New JS_Trans(MenuID)
    Dim _Entry As New JS_Entry(MenuID)

    Dim _Stamp As New JS_Stamp(MenuID)
    Dim _dtList As New DataTable
    Dim _dtF As New DataTable
    Dim _dtE As New DataTable
    Dim _dtP As New DataTable
    Dim _dtM As New DataTable
    Private WithEvents bds As BindingSource = New BindingSource
    Dim _ControlCreated As Boolean = False
    ''' <summary>
    ''' Flag that other code in the class can set while a calculation runs.
    ''' </summary>
    Dim _IsCalculating As Boolean = False
    Dim _IsFChange As Boolean = False 'biến nhận biết dgv F có thay đổi
    Private btnStatus As Cyvotor.Libs.JS_StatusButton

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is still disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAlloM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarS As Cyvotor.Libs.JS_GridBar
    Friend WithEvents JS_GridBarF As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnMP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnIRS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

End Class
