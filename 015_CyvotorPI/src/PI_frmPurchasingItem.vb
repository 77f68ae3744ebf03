' Holds the designer-side part of the purchasing-item form, which inherits JS_Form. Dispose frees
' the designer component container and then always hands off to the base form's cleanup. Fields
' keep the form's controls, setup and stamp helpers, two data tables, a binding source and Boolean
' flags that all start False.
Imports Cyvotor.Libs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PI_frmPurchasingItem
    Inherits JS_Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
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

    Public WithEvents lblPOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents nudInvValue As JS_NumericUpDown
    Friend WithEvents JS_Label28 As JS_Label
    Friend WithEvents JS_Label25 As JS_Label
    Friend WithEvents txtInvAddress As JS_TextBox
    Friend WithEvents cldInvDate As JS_Date
    Friend WithEvents JS_Label26 As JS_Label
    Friend WithEvents JS_Label46 As JS_Label
    Friend WithEvents txtTaxCode As JS_TextBox
    Friend WithEvents txtInvName As JS_TextBox
    Friend WithEvents JS_Label47 As JS_Label
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnConfirm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiApp As JS_NumericUpDown
    Friend WithEvents nudiStatus As JS_NumericUpDown
    Friend WithEvents nudiData As JS_NumericUpDown
    Friend WithEvents btnAllo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtTransporterName As JS_TextBox
    Friend WithEvents JS_Label51 As JS_Label
    Friend WithEvents cmbTransporterID As JS_ComboEx
    Friend WithEvents btnIR As DevComponents.DotNetBar.ButtonItem
    Public WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

    Private _AP As New JS_APSetup
    Private _PI As New JS_PISetup
    ''' <summary>
    ''' MenuID is read while fields initialize, after the base constructor and before
    ''' InitializeComponent, so these helpers get its value at that moment.
    ''' </summary>
    Private _Trans As New JS_Trans(Me.MenuID)
    Private _Entry As New JS_Entry(Me.MenuID)
    Private _Stamp As New JS_Stamp(Me.MenuID)
    Private _dt As New DataTable
    Private _dtD As New DataTable
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run here so the WithEvents controls exist before anything uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
