' Holds the designer-side members of a selling-item form: a Dispose override, the WithEvents
' invoice, transporter and toolbar controls, and the form's state fields. The setup, transaction,
' entry and stamp objects are built by field initializers, the last three keyed with "SI". Two
' DataTables and a BindingSource hold data, and Boolean flags track loading, control creation and
' calculation.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingItemCZ
    Inherits JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base JS_Form dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit dispose (disposing True), and the
            ' Nothing check covers a form that never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtInvBuyer As JS_TextBox
    Friend WithEvents JS_Label15 As JS_Label
    Friend WithEvents JS_Label27 As JS_Label
    Friend WithEvents txtInvMode As JS_TextBox
    Friend WithEvents txtInvForm As JS_TextBox
    Friend WithEvents JS_Label28 As JS_Label
    Friend WithEvents JS_Label16 As JS_Label
    Friend WithEvents JS_Label23 As JS_Label
    Friend WithEvents txtInvSeri As JS_TextBox
    Friend WithEvents JS_Label24 As JS_Label
    Friend WithEvents nudInvValue As JS_NumericUpDown
    Friend WithEvents JS_Label25 As JS_Label
    Friend WithEvents JS_Label26 As JS_Label
    Friend WithEvents txtInvName As JS_TextBox
    Friend WithEvents JS_Label48 As JS_Label
    Friend WithEvents txtInvAddress As JS_TextBox
    Friend WithEvents txtTaxCode As JS_TextBox
    Friend WithEvents JS_Label49 As JS_Label
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnConfirm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtInvNo As JS_TextBox
    Friend WithEvents JS_Label50 As JS_Label
    Friend WithEvents nudiApp As JS_NumericUpDown
    Friend WithEvents nudiStatus As JS_NumericUpDown
    Friend WithEvents nudiData As JS_NumericUpDown
    Friend WithEvents JS_Label51 As JS_Label
    Friend WithEvents cmbTransporterID As JS_ComboEx
    Friend WithEvents txtTransporterName As JS_TextBox
    Friend WithEvents JS_GridBar1 As JS_GridBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#Region "Variable Declare"
    ''' <summary>
    ''' Field initializers run before the constructor body, so these objects already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim _AP As New JS_APSetup

    Dim _SI As New JS_SISetup

    Dim _Trans As New JS_Trans("SI")

    Dim _Entry As New JS_Entry("SI")

    Dim _Stamp As New JS_Stamp("SI")

#End Region

#Region "Parameter Values"

#End Region

#Region "Form Data Tables"

    Dim _dt As New DataTable

    Dim _dtD As New DataTable

    ''' <summary>
    ''' WithEvents lets methods handle BindingSource events through Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource

#End Region

#Region "Control Status"
    ''' <summary>
    ''' These flags all start False.
    ''' </summary>
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Dim btnStatus As JS_StatusButton
#End Region

#Region "Variable Boolean"
    Dim _FormLoading As Boolean = False
#End Region

#Region "Row ID"
    Dim _RowID As String
#End Region

#Region "Properties"
    Private _iItem As Byte
#End Region

    ''' <summary>
    ''' InitializeComponent is the only step here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
