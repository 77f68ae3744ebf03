' Designer half of a partial WinForms form built on JS_Form. It declares the form's combo boxes
' with their labels and an Excel toolbar button. It also holds MenuID-bound helper objects, two
' tables, a BindingSource and two flags, all set here to their starting values.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FA_frmFAMaster
    Inherits Cyvotor.Libs.JS_Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label44 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label39 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label37 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOffAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonItem

    Private _AP As New JS_APSetup
    ''' <summary>
    ''' MenuID is read as these helper fields initialize, which happens before InitializeComponent
    ''' runs in New.
    ''' </summary>
    Private _Trans As New JS_Trans(MenuID)
    Private _Entry As New JS_Entry(MenuID)
    Private _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' Both tables start empty rather than Nothing, so they can be read before any data is loaded.
    ''' </summary>
    Private _dt As DataTable = New DataTable
    Private _dtD As DataTable = New DataTable

    Private WithEvents bds As BindingSource = New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer adds no components, and it is only
            ' released on an explicit Dispose, not on finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
