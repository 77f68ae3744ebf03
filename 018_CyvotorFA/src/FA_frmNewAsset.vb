' Declares the designer half of a partial form class for entering invoice, tax and account-coding
' data. Its constructor builds the controls through InitializeComponent. Its Dispose override
' releases the designer's component container before passing control to the base JS_Form. The
' fields hold the input controls, helper objects built from MenuID, two data tables behind a
' binding source, and flags for other members of the class to read and set.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FA_frmNewAsset
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' VB runs the field initializers below before this body starts, so the MenuID-based helpers
    ''' and the data tables already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if disposing the container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone. The Nothing check covers a container that was never created.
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
    ''' WithEvents lets methods with Handles clauses attach to these controls' events. Assigning a
    ''' new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents txtInvAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label26 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtTaxCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldInvDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudInvValue As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label30 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvSeri As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label31 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbExciseAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label32 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbVATImpAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label33 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDebtDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label45 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsImport As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHadVP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label40 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label41 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label42 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label43 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label44 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label39 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label37 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbTAXImpAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label38 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label36 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevDriver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label

    'Tham chiếu đến interface
    Private _AP As New Cyvotor.Libs.JS_APSetup
    ''' <summary>
    ''' MenuID is read when these initializers run, after the base JS_Form constructor and before
    ''' InitializeComponent. These three objects get whatever value it holds at that moment.
    ''' </summary>
    Private _Trans As New Cyvotor.Libs.JS_Trans(MenuID)
    Private _Entry As New Cyvotor.Libs.JS_Entry(MenuID)
    Private _Stamp As New Cyvotor.Libs.JS_Stamp(MenuID)
    'Khai báo datatable và belsourse
    Private _dt As DataTable = New DataTable
    Private _dtD As DataTable = New DataTable
    ''' <summary>
    ''' The binding source is declared WithEvents so its events can be handled with Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False

    Private _IsCalculating As Boolean = False
    ''' <summary>
    ''' This field has no initializer, so it stays Nothing until something assigns it.
    ''' </summary>
    Private btnStatus As Cyvotor.Libs.JS_StatusButton
End Class
