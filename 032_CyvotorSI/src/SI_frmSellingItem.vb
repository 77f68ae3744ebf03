' Partial, designer-attributed half of a form class derived from JS_Form that declares its
' controls and private working state. The controls are text boxes, numeric up-downs, labels, a
' combo box, a check box and DotNetBar toolbar items, all declared WithEvents so handlers can bind
' with Handles clauses. The constructor only runs InitializeComponent, and Dispose releases the
' components container before delegating to the base form.
#Region "Option "
Option Explicit On
Option Strict On
#End Region

#Region "Imports "
Imports Cyvotor.Libs
Imports Cyvotor.Libs.JS_Function
Imports Cyvotor.Libs.JS_Message
Imports DevComponents.DotNetBar
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingItem
    Inherits JS_Form

    ''' <summary>
    ''' Owned container; Dispose frees it only on an explicit dispose and only when it is not
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtInvRemarks As Libs.JS_TextBox
    Friend WithEvents JS_Label29 As Libs.JS_Label
    Friend WithEvents txtInvCode As Libs.JS_TextBox
    Friend WithEvents txtInvBuyer As Libs.JS_TextBox
    Friend WithEvents JS_Label15 As Libs.JS_Label
    Friend WithEvents JS_Label27 As Libs.JS_Label
    Friend WithEvents txtInvMode As Libs.JS_TextBox
    Friend WithEvents txtInvForm As Libs.JS_TextBox
    Friend WithEvents JS_Label28 As Libs.JS_Label
    Friend WithEvents JS_Label16 As Libs.JS_Label
    Friend WithEvents JS_Label23 As Libs.JS_Label
    Friend WithEvents txtInvSeri As Libs.JS_TextBox
    Friend WithEvents JS_Label24 As Libs.JS_Label
    Friend WithEvents nudInvValue As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label25 As Libs.JS_Label
    Friend WithEvents JS_Label26 As Libs.JS_Label
    Friend WithEvents txtInvName As Libs.JS_TextBox
    Friend WithEvents JS_Label48 As Libs.JS_Label
    Friend WithEvents txtInvAddress As Libs.JS_TextBox
    Friend WithEvents txtTaxCode As Libs.JS_TextBox
    Friend WithEvents JS_Label49 As Libs.JS_Label
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnConfirm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtInvNo As Libs.JS_TextBox
    Friend WithEvents JS_Label50 As Libs.JS_Label
    Friend WithEvents nudiApp As Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label51 As Libs.JS_Label
    Friend WithEvents cmbTransporterID As Libs.JS_ComboEx
    Friend WithEvents txtTransporterName As Libs.JS_TextBox
    Friend WithEvents chkIsBill As Libs.JS_CheckBox
    Friend WithEvents btnIS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

#Region "Variable "
    ''' <summary>
    ''' VB runs these initializers after the base constructor and before the New body, so these
    ''' objects exist before InitializeComponent runs; the three on the next line each receive
    ''' MenuID at that point.
    ''' </summary>
    Private _AP As New JS_APSetup
    Private _SI As New JS_SISetup
    Private _Trans As New JS_Trans(MenuID), _Entry As New JS_Entry(MenuID), _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' Both tables start empty rather than Nothing, so code can read their rows without a null
    ''' check.
    ''' </summary>
    Private _dt As New DataTable
    Private _dtD As New DataTable
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False

    Private btnStatus As JS_StatusButton, _FormLoading As Boolean = False
#End Region

#Region "Declare "
    ''' <summary>
    ''' Calls InitializeComponent and nothing else.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees MyBase.Dispose runs even if disposing the container throws.
        Try
            ' A False disposing means a finalizer call, where managed children must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

End Class
