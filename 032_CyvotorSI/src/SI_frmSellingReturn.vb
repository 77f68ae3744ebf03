' Partial designer half of a selling-return form: it declares the invoice, tax-code and
' transporter input controls, hidden numeric fields and toolbar items, plus per-instance helper
' objects and working tables. Dispose releases the designer component container before the base
' form, and the constructor builds the control tree.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.CtrlHelper
Imports Cyvotor.Libs.CommonFunc
Imports Cyvotor.Libs.CommonConst

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingReturn
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is released only on explicit disposal (disposing True), not when
            ' called from a finalizer, where other managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvSeri As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudInvValue As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label48 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtTaxCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label49 As Cyvotor.Libs.JS_Label
    Friend WithEvents lblSIID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnConfirm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtInvNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label50 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtTransporterName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label51 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbTransporterID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents btnIS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

    Private _AP As New JS_APSetup
    ''' <summary>
    ''' _Trans, _Entry and _Stamp are each built from MenuID as field initializers, so they exist
    ''' before the constructor body runs.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)

    ''' <summary>
    ''' _dt and _dtD start as empty tables with no columns.
    ''' </summary>
    Private _dt As New DataTable
    Private _dtD As New DataTable
    ''' <summary>
    ''' Declared WithEvents so handlers using Handles bds can receive the binding source's events.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False


    Dim btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False

    ''' <summary>
    ''' Field initializers above run before InitializeComponent, so controls are not yet created
    ''' while those objects are constructed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
