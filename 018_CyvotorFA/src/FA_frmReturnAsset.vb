' Declares the designer-side fields of a form: the invoice, account, analysis-code and status
' controls, plus private helper objects, tables and a binding source. The constructor builds the
' controls, and Dispose releases the component container before the base form cleans up. MenuID is
' passed to three helpers as they are created.
Imports Cyvotor.Libs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FA_frmReturnAsset
    Inherits JS_Form

    ''' <summary>
    ''' InitializeComponent creates and assigns the control fields, so they stay Nothing until it
    ''' has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form's Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit dispose, not from a finalizer, and it
            ' may be Nothing if no components were registered.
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
    ''' Declaring controls WithEvents lets Handles clauses bind to their events, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents cldInvDate As JS_Date
    Friend WithEvents JS_Label10 As JS_Label
    Friend WithEvents nudInvValue As JS_NumericUpDown
    Friend WithEvents JS_Label30 As JS_Label
    Friend WithEvents txtInvSeri As JS_TextBox
    Friend WithEvents JS_Label31 As JS_Label
    Friend WithEvents cmbExciseAcctID As JS_ComboEx
    Friend WithEvents JS_Label32 As JS_Label
    Friend WithEvents cmbVATImpAcctID As JS_ComboEx
    Friend WithEvents JS_Label33 As JS_Label
    Friend WithEvents cldDebtDate As JS_Date
    Friend WithEvents JS_Label45 As JS_Label
    Friend WithEvents chkIsLocked As JS_CheckBox
    Friend WithEvents chkIsImport As JS_CheckBox
    Friend WithEvents chkIsHadVP As JS_CheckBox
    Friend WithEvents cmbACode5ID As JS_ComboEx
    Friend WithEvents JS_Label40 As JS_Label
    Friend WithEvents cmbACode4ID As JS_ComboEx
    Friend WithEvents JS_Label41 As JS_Label
    Friend WithEvents cmbACode3ID As JS_ComboEx
    Friend WithEvents JS_Label42 As JS_Label
    Friend WithEvents cmbACode2ID As JS_ComboEx
    Friend WithEvents JS_Label43 As JS_Label
    Friend WithEvents cmbACode1ID As JS_ComboEx
    Friend WithEvents JS_Label44 As JS_Label
    Friend WithEvents cmbCostID As JS_ComboEx
    Friend WithEvents JS_Label39 As JS_Label
    Friend WithEvents cmbJobID As JS_ComboEx
    Friend WithEvents JS_Label37 As JS_Label
    Friend WithEvents cmbTAXImpAcctID As JS_ComboEx
    Friend WithEvents JS_Label38 As JS_Label
    Friend WithEvents cmbVATAcctID As JS_ComboEx
    Friend WithEvents JS_Label36 As JS_Label
    Friend WithEvents cmbDebtAcctID As JS_ComboEx
    Friend WithEvents JS_Label35 As JS_Label
    Friend WithEvents txtDevDriver As JS_TextBox
    Friend WithEvents JS_Label34 As JS_Label
    Friend WithEvents chkIsNoneVAT As JS_CheckBox
    Friend WithEvents txtInvCode As JS_TextBox
    Friend WithEvents JS_Label15 As JS_Label
    Friend WithEvents txtInvForm As JS_TextBox
    Friend WithEvents JS_Label16 As JS_Label
    Friend WithEvents nudiApp As JS_NumericUpDown
    Friend WithEvents nudiStatus As JS_NumericUpDown
    Friend WithEvents nudiData As JS_NumericUpDown
    Friend WithEvents btnFAB As DevComponents.DotNetBar.ButtonItem

    Private _AP As New JS_APSetup
    ''' <summary>
    ''' These initializers run after the base constructor and before InitializeComponent, so they
    ''' get whatever MenuID holds at that moment.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' Both tables start empty, with no columns.
    ''' </summary>
    Private _dt As New DataTable()
    Private _dtD As New DataTable()
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton
End Class
