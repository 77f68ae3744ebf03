' Holds the designer-managed half of a partial form class built on JS_Form: the control fields
' declared WithEvents, per-form helper objects created from the form's MenuID, three data tables,
' a binding source and two state flags. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base form.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OM_frmProcessingOrder
    Inherits Cyvotor.Libs.JS_Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization, and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarM As Cyvotor.Libs.JS_GridBar
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnSMP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem8 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtDevPayment As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevReceiver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevShipper As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label

    Private _AP As New JS_APSetup
    Private _OM As New JS_OMSetup
    Private _PM As New JS_PMSetup
    ''' <summary>
    ''' Field initializers run after the base constructor and before InitializeComponent in New, so
    ''' MenuID is read with whatever value the base form holds at that moment.
    ''' </summary>
    Private _Trans As New JS_Trans(Me.MenuID)
    Private _Entry As New JS_Entry(Me.MenuID)
    Private _Stamp As New JS_Stamp(Me.MenuID)
    Private _dtList As New DataTable, _dtF As New DataTable, _dtM As New DataTable
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
