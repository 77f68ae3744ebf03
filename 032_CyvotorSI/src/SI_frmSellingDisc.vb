' Designer-side part of a form class derived from JS_Form, holding its controls and working state.
' The constructor builds the controls, and Dispose releases the component container before the
' base form is disposed. The fields hold four data tables, a binding source, and entry and
' transaction helpers built from MenuID.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.CL_SQL
Imports Cyvotor.Libs.CL_Functions
Imports Cyvotor.Libs.CL_Constants
Imports Cyvotor.Libs.CL_Control
Imports Cyvotor.Libs.CL_FileStore
Imports Cyvotor.Libs.MyControl
Imports Cyvotor.Libs.MyFunctions
Imports Cyvotor.Libs.MySQLFuncs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingDisc
    Inherits Cyvotor.Libs.JS_Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit dispose, and only if the container was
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

    Friend WithEvents cldDate1 As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvGrp As Cyvotor.Libs.JS_Grid
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnCFG As DevComponents.DotNetBar.ButtonItem

    Dim _dtList As DataTable = New DataTable
    Dim _dtDetail As DataTable = New DataTable
    Dim _dtGrp As DataTable = New DataTable
    Dim _dtObj As DataTable = New DataTable
    Private WithEvents bds As BindingSource = New BindingSource
    ''' <summary>
    ''' These initializers run before the constructor body, so they take MenuID's value at that
    ''' point.
    ''' </summary>
    Dim _Entry As JS_Entry = New JS_Entry(MenuID)
    Dim _Trans As JS_Trans = New JS_Trans(MenuID)
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Dim btnStatus As JS_StatusButton
End Class
