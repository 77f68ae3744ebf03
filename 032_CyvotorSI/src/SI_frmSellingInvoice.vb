' Declares the controls, helper objects and state flags of a form built on JS_Form, whose
' constructor lays out the controls through InitializeComponent. Dispose frees the components
' container only on an explicit dispose, then always hands the call to the base form. The helper
' objects and empty tables are created as fields, so they exist before any control is built.
Option Explicit On
Option Strict On
Imports Cyvotor.Libs
Imports DevComponents
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingInvoice
    Inherits JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try with Finally makes sure the base form is disposed even if freeing the container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components stays Nothing if no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label45 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCusNationID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtInvObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbInvObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDebt As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label36 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvItem As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Label47 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtCusTruck As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtInvNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label50 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown

    Private _AP As New JS_APSetup
    Private _SI As New JS_SISetup
    ''' <summary>
    ''' These three helpers read MenuID while field initializers run, which in Visual Basic happens
    ''' after the base constructor and before InitializeComponent.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' Each table starts empty, with no columns or rows.
    ''' </summary>
    Private _dt As New DataTable, _dtD As New DataTable, _dtItem As New DataTable
    ''' <summary>
    ''' The binding source starts with no data source, and both flags start False.
    ''' </summary>
    Private bds As New BindingSource, _ControlCreated As Boolean = False, _IsCalculating As Boolean = False
    Private _IsEdited As Boolean = False
#Region " Procedure Control is default "
    Private btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False

#End Region

    ''' <summary>
    ''' The field initializers above have already run when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
