' Declares the controls and private state of a selling-order form built on JS_Form. The
' constructor builds the designer layout through InitializeComponent, and Dispose releases the
' component container before the base form disposes. The WithEvents controls and the private
' fields below them are shared with the rest of the partial class, where the handlers and logic
' that use them live.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingOrder
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' InitializeComponent runs after the field initializers below, so every private helper, table
    ''' and the binding source already exist when the controls are created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component list is disposed only on an explicit Dispose call, not during
            ' finalization, and only if the designer created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base Dispose still runs even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers bind to these controls through Handles clauses and lets code
    ''' in the same assembly reach them.
    ''' </summary>
    Friend WithEvents grbBorrow As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBorrowID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsBorrow As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cldBorrowDue As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label27 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldBorrowDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudBorrowAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents btnSave As Cyvotor.Libs.JS_Button
    Friend WithEvents btnEdit As Cyvotor.Libs.JS_Button
    Friend WithEvents txtBorrowNotes As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label28 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbContractID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents chkIsParentSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBar1 As Cyvotor.Libs.JS_GridBar
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiSOType As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents btnCB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkIsCZ As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnReCalc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtDevNotify As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label29 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDevCountDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label32 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevPort1 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label30 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevPort2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label31 As Cyvotor.Libs.JS_Label

    Private _AP As New JS_APSetup
    Private _SI As New JS_SISetup
    ''' <summary>
    ''' JS_Trans, JS_Entry and JS_Stamp read MenuID while the field initializers run, after the base
    ''' constructor and before InitializeComponent, so each gets the value MenuID holds at that
    ''' moment.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    Private _dt As DataTable = New DataTable
    Private _dtD As DataTable = New DataTable
    Private WithEvents bds As BindingSource = New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False
End Class
