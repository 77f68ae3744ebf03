' Declares the form's shared fields (helper objects built from MenuID, two tables, a binding
' source, two flags) and builds its designer controls when constructed.
Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Imports Cyvotor.Libs

Partial Public Class FA_frmAdjustment
    Private _AP As New JS_APSetup
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)

    Private _dt As New DataTable
    Private _dtD As New DataTable
    ''' <summary>
    ''' WithEvents lets methods of this class handle bds events through Handles clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False

    Private btnStatus As JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
