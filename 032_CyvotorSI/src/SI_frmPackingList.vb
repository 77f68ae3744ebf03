' Designer-side declarations for a JS_Form subclass: the helper objects it owns, two state flags,
' disposal of designer components, and text boxes each followed by its label. The constructor must
' run InitializeComponent before any control here is used.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Utility
Imports Cyvotor.Libs.DatabaseLib
Imports Cyvotor.Libs.GlobConst
Imports Cyvotor.Libs.GlobEnums
Imports Cyvotor.Libs.GlobVariables

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_frmPackingList
    Inherits Cyvotor.Libs.JS_Form

#Region "==== Variables Definitions ===="

    ''' <summary>
    ''' Each form instance creates its own setup, list and detail objects when it is constructed.
    ''' </summary>
    Private _AP As New JS_APSetup
    Dim _List As New SI_clsPackingList
    Dim _Detail As New SI_clsPackingListDetail

    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Private _ControlCreated As Boolean
    Private _IsCalculating As Boolean

#End Region

    ''' <summary>
    ''' Without InitializeComponent, every WithEvents control field stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes base disposal run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization.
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
    ''' WithEvents lets Handles clauses attach, and assigning a new control moves those handlers to
    ''' it.
    ''' </summary>
    Friend WithEvents txtBLNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtLCNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtConsignee As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPayment As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPort2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPort1 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVessel As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSealNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtContNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label

End Class
