' Holds the form's state, namely helper objects built with MenuID, two data tables, a binding
' source and loading and calculation flags, and builds and releases its designed controls.
Imports System.Drawing.Printing
Imports Cyvotor.Libs


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmSellingQuotation
    Inherits Libs.JS_Form

    Private components As System.ComponentModel.IContainer

    Dim _AP As New JS_APSetup
    Dim _SI As New JS_SISetup
    Dim _Trans As New JS_Trans(MenuID)
    Dim _Entry As New JS_Entry(MenuID)
    Dim _Stamp As New JS_Stamp(MenuID)

    Dim _dt As New DataTable
    Dim _dtD As New DataTable
    ''' <summary>
    ''' WithEvents lets this form's methods handle the binding source's events through Handles
    ''' clauses.
    ''' </summary>
    Dim WithEvents bds As New BindingSource

    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton
    Dim _FormLoading As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees base disposal runs even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
