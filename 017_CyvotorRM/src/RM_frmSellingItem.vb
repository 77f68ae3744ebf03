' Declares the designer half of a partial form class that derives from JS_Form. It holds helper
' objects, two data tables with a binding source, two flags, a shift value and the
' designer-created controls, all as fields the whole partial class shares. The constructor builds
' the controls through InitializeComponent, and Dispose releases the designer's component
' container before the base class cleans up.
Imports Cyvotor.Libs.JS_Const
Imports Cyvotor.Libs.JS_function

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RM_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

    Private _AP As New Cyvotor.Libs.JS_APSetup
    Private _RM As New RM_Setup
    ''' <summary>
    ''' These helpers take MenuID in field initializers, which in Visual Basic run after the base
    ''' constructor and before InitializeComponent, so they see whatever MenuID holds at that
    ''' moment.
    ''' </summary>
    Private _Trans As New Libs.JS_Trans(MenuID)
    Private _Entry As New Libs.JS_Entry(MenuID)
    Private _Stamp As New Libs.JS_Stamp(MenuID)

    Private _dt As New DataTable
    Private _dtD As New DataTable
    ''' <summary>
    ''' WithEvents lets methods in the partial class handle this binding source's events through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Both flags start False by default.
    ''' </summary>
    Private _ControlCreated, _IsCalculating As Boolean
    Private _ShiftID As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not from the finalizer,
            ' and it stays Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label48 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtTaxCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label49 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHadSV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label36 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnNew As Cyvotor.Libs.JS_Button
    Friend WithEvents lblVIPRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel6 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCash As Cyvotor.Libs.JS_Button
    Friend WithEvents txtVIPName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtVIPTypeName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbVIPTypeID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtVIPAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtVIPMobile As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVIPEmail As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbRetailID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents lblRetailName As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbShiftID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldBirthday As DevComponents.Editors.DateTimeAdv.DateTimeInput

End Class
