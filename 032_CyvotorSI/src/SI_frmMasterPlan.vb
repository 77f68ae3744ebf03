' Partial form class that builds its controls in InitializeComponent and releases them on
' disposal, keeping the grids, grid bars, panels and toolbar buttons as WithEvents fields. It also
' holds the form's own state: four helper objects created with the form, and Boolean flags that
' all start False.
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmMasterPlan
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is only disposed on explicit disposal, and it may be Nothing if no
            ' components were ever added.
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
    ''' Declaring controls WithEvents lets Handles clauses attach to them, and assigning a new
    ''' control to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents dgvMR As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvPR As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarPR As Cyvotor.Libs.JS_GridBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarMR As Cyvotor.Libs.JS_GridBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarOR As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnIAV As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPlanSum As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarPlan As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnRSV As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' These objects are created once per form instance and kept for the form's lifetime.
    ''' </summary>
    Private _AP As New Cyvotor.Libs.JS_APSetup
    Private _List As New SI_clsMasterPlan
    Private _Detail As New SI_clsMasterPlanDetail
    Private _Sub As New SI_clsMasterPlanSub
    Private _ControlCreated As Boolean
    Private _IsCalculating As Boolean
    ''' <summary>
    ''' The explicit False matches the Boolean default, so all four flags start cleared.
    ''' </summary>
    Private _IsPlanChanged As Boolean = False
    Private _IsPlanAdjusted As Boolean = False
End Class
