Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IV_frmCombine
    Inherits JS_Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents nudiData As JS_NumericUpDown

    '△ define for me.
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' These initializers run after the JS_Form constructor and before InitializeComponent, so they
    ''' read MenuID as it stands then; a MenuID set later does not reach these three objects.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    '☉ defile datatable for grid.
    Private _dt As New DataTable
    Private _dtE As New DataTable
    Private _dtI As New DataTable
    ''' <summary>
    ''' Declared WithEvents so that handlers elsewhere in the class can attach to the binding source
    ''' through Handles clauses; the source object itself is created once, with the form.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False     'control has been created or not,yes for true,false for no
    Private _IsCalculating As Boolean = False  'is calculating grid infor. after calculating, set it into false
    Private btnStatus As JS_StatusButton

    ''' <summary>
    ''' InitializeComponent must stay the first statement after the field initializers; every
    ''' WithEvents control stays Nothing until it runs, so any code placed before it that touches a
    ''' control fails.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This attribute makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' container throws.
        Try
            ' components can be Nothing when the designer added nothing that needs the container,
            ' and it is only released on an explicit dispose, not from finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
