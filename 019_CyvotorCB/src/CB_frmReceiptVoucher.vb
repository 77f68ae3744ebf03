' Holds the state of a receipt voucher form built on JS_Form: helper objects for the setup,
' transaction, entry and stamp data, empty master and detail tables, a binding source, status
' flags and a cash-account filter. The constructor builds the designer controls, and Dispose
' releases the component container before the base form. The controls are declared WithEvents, so
' event handlers can bind to them with Handles clauses.
#Region "Imports"

Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree
Imports Cyvotor.Libs
Imports System.Threading.CancellationToken

#End Region

#Region "Class CB_frmReceiptVoucher"

''' <summary>
''' Class form CB_frmReceiptVoucher
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CB_frmReceiptVoucher
    Inherits JS_Form

#Region "Attributes"

    ' ======= Attributes for manipulating with DataBase

    Private _apSetup As New JS_APSetup
    Private _cbSetup As New JS_CBSetup
    ''' <summary>
    ''' These three helpers read Me.MenuID in field initializers, which run after the base
    ''' constructor but before InitializeComponent, so they see whatever MenuID the base form holds
    ''' at that moment.
    ''' </summary>
    Private _Trans As New JS_Trans(Me.MenuID)
    Private _Entry As New JS_Entry(Me.MenuID)
    Private _Stamp As New JS_Stamp(Me.MenuID)

    ''' <summary>
    ''' Both tables start as empty DataTable instances rather than Nothing, so code can read their
    ''' Rows or Columns before any load without a null check.
    ''' </summary>
    Private _masterTable As New DataTable
    Private _detailTable As New DataTable

    ' ======= Binding Source
    Private WithEvents Bindings As New BindingSource

    ' ======= Controls generation flagging
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False

    ''' <summary>
    ''' This is a DataTable or DataView filter expression, not an ID. It keeps rows with IsCash
    ''' equal to 1 whose AccountID does not start with 112; for example, a cash account "1111"
    ''' passes, while a cash account "1121" is filtered out.
    ''' </summary>
    Private _CashAcctID As String = "((IsCash=1) AND (AccountID NOT LIKE '112%'))"

    Private btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False

#End Region

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent is called, so the helper
    ''' objects and tables exist before any control is created.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso short-circuits, so a form whose container was never created skips the inner
            ' Dispose. Components are released only on an explicit Dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally means the base form is still disposed even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents nudOrglRate As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOrglID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtPayer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnDebt As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtiDataName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents nudBaseAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudOrglAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCashAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label46 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPRTypeName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbPRTypeID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label47 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVoucherNumber As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtVoucherCount As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents VatGrid As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnBal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtBankVoucher As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnBC As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbShiftID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
End Class

#End Region
