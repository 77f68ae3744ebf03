' Declares the designer half of a liquidation form built on JS_Form: its labels, combo boxes,
' check boxes, text boxes, date picker and tooltip, plus private state such as setup, transaction,
' entry and stamp objects, two DataTables and a BindingSource. The constructor builds the
' controls, and Dispose releases the component container before the base form cleans up.
Imports Cyvotor.Libs
Imports DevComponents

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FA_frmLiquidation
    Inherits Cyvotor.Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and only if it was
            ' created.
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
    ''' WithEvents lets handlers bind to these controls with Handles clauses.
    ''' </summary>
    Friend WithEvents JS_Label43 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label44 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHadSV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label46 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbInvObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents cldDebtDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label45 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label36 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label

#Region " VAR & PROPERTY "
    ''' <summary>
    ''' Field initializers run before InitializeComponent, so these objects take MenuID as it stands
    ''' then.
    ''' </summary>
    Private _AP As New JS_APSetup
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    Private _dt As New DataTable
    Private _dtD As New DataTable
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton
#End Region

    ''' <summary>
    ''' Builds and lays out every declared control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
