' Declares the designer side of a form derived from JS_Form: the controls it hosts, the setup,
' transaction, entry and stamp helpers, the data tables and flags it keeps as state, its
' constructor and its Dispose. The constructor builds the controls through InitializeComponent,
' and Dispose tears them down.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OM_frmProcessingCompared
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Container that components can be registered with; it may be Nothing, which Dispose checks
    ''' before releasing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDate2 As Cyvotor.Libs.JS_Date
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbPMBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPMMemoEG As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPMMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldPMDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel4 As Cyvotor.Libs.JS_Panel
    Friend WithEvents chkIsAllowLessZero As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cmbiPMApp As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbiPMStatus As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtiPMAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtiPMStatusName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbExecutorID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents lblPMMrowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnCalc As DevComponents.DotNetBar.ButtonItem

    Private _AP As New JS_APSetup()
    Private _PM As New JS_OMSetup()
    ''' <summary>
    ''' These initializers read MenuID when the instance is created, before the constructor body
    ''' calls InitializeComponent, so each helper gets the value MenuID holds at that moment.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' The tables start as empty DataTable objects rather than Nothing, so code that reads them
    ''' before any load sees zero rows instead of a null reference.
    ''' </summary>
    Private _dtList As DataTable = New DataTable()
    Private _dtF As DataTable = New DataTable()
    Private _dtM As DataTable = New DataTable()
    Private _dtDetail As DataTable = New DataTable()
    ''' <summary>
    ''' Both flags start False.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so its events can be handled with Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    Private btnStatus As JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit dispose, not during finalization, and
            ' only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
