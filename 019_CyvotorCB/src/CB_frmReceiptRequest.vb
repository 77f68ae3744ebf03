' Holds the designer-side part of a form derived from JS_Form: the controls it declares, how its
' component container is disposed, and the tables, binding source, helper objects and flags that
' the form's other members share. The helper objects are created from Me.MenuID by field
' initializers, which run before the constructor calls InitializeComponent.
Imports Cyvotor.Libs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CB_frmReceiptRequest
    Inherits JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base dispose still runs even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the container is left alone and only the base dispose runs.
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
    ''' Because these fields are WithEvents, Handles clauses stay attached to whichever control is
    ''' currently assigned to each field.
    ''' </summary>
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOrglID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPayer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbiApp As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbiStatus As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnDebt As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents nudBaseAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudOrglAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPRTypeName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbPRTypeID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label47 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvVAT As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVoucherNumber As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cldRequestDate As Cyvotor.Libs.JS_Date

#Region "Khai bao"
    Dim _apSetup As New JS_APSetup
    ''' <summary>
    ''' Me.MenuID is read while fields initialize, after the base JS_Form constructor has run but
    ''' before InitializeComponent, so these objects see the value the base constructor left.
    ''' </summary>
    Dim _Trans As New JS_Trans(Me.MenuID)
    Dim _Entry As New JS_Entry(Me.MenuID)
    Dim _Stamp As New JS_Stamp(Me.MenuID)
    Dim _dataTable As New DataTable
    Dim _detailDataTable As New DataTable
    Private WithEvents Bindings As New BindingSource
    Private _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    ''' <summary>
    ''' This field has no initializer, so it stays Nothing until code assigns it.
    ''' </summary>
    Dim btnStatus As JS_StatusButton
    Dim _FormLoading As Boolean = False
#End Region

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent is called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
