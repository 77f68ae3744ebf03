' Designer half of a purchasing-order form built on JS_Form. It declares toolbar items, labels,
' numeric, check and text controls, and the setup, transaction, entry and stamp helpers, data
' tables, binding source and flags that the form's logic shares. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before the
' base form cleans up.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PI_frmPurchasingOrder
    Inherits JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPR As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblPRID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPBID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtRemarks As JS_TextBox
    Friend WithEvents btnText As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBar1 As JS_GridBar
    Friend WithEvents nudiApp As JS_NumericUpDown
    Friend WithEvents nudiStatus As JS_NumericUpDown
    Friend WithEvents nudiPOType As JS_NumericUpDown
    Friend WithEvents btnCB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkIsParentPO As JS_CheckBox
    Friend WithEvents lblPOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnPOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAllo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSMP As DevComponents.DotNetBar.ButtonItem

#Region "Properties"
    Private _AP As JS_APSetup = New JS_APSetup
    Private _PI As JS_PISetup = New JS_PISetup
    ''' <summary>
    ''' MenuID is read by these three initializers when the instance is created, before
    ''' InitializeComponent runs in the constructor body.
    ''' </summary>
    Private _Trans As JS_Trans = New JS_Trans(MenuID)
    Private _Entry As JS_Entry = New JS_Entry(MenuID)
    Private _Stamp As JS_Stamp = New JS_Stamp(MenuID)
    Private _dt As New DataTable
    Private _dtD As New DataTable

    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton
    Private _FormLoading As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose call, not from a finalizer,
            ' and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
