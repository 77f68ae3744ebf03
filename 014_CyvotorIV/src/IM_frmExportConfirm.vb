' Designer-side half of a partial form class built on JS_Form: it declares the input, grid and tab
' controls as WithEvents fields, holds shared working tables, a binding source and state flags,
' and releases its component container on disposal. The constructor must run InitializeComponent
' before any control field is used, because each control field stays Nothing until it is assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IM_frmExportConfirm
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' On the finalizer path disposing is False, so the managed container is left alone;
            ' the container is also skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class bind to these controls'
    ''' events, and reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldConfirmDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtDevReceiver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevShipper As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevDriver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevTruck As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevLicense As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevMobile As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevNumber As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsFixedCost As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents JS_GridBar1 As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnAllo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown

#Region "CÁC BIẾN TOÀN CỤC, WORKING VARIABLES"
    ''' <summary>
    ''' Field initializers run before the constructor body, so these tables and the binding source
    ''' already exist when InitializeComponent executes.
    ''' </summary>
    Dim _AP As New Cyvotor.Libs.JS_APSetup()
    Dim _dt As New DataTable()
    Dim _dtD As New DataTable()
    ''' <summary>
    ''' WithEvents lets handlers in other parts of the class react to binding source events through
    ''' Handles clauses.
    ''' </summary>
    Dim WithEvents bds As New BindingSource
    ''' <summary>
    ''' All four state flags start False for each new form instance.
    ''' </summary>
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Dim _IsImport As Boolean = False
    Dim _FormLoading As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
