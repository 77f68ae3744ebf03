' Designer half of a JS_Form subclass that declares the transporter controls, helper objects built
' from the menu ID, two data tables and a binding source, and releases designer components when
' the form is disposed.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Schedule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IV_frmTransferImport
    Inherits JS_Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtTransporterName As Libs.JS_TextBox
    Friend WithEvents cmbTransporterID As Libs.JS_ComboEx
    Friend WithEvents JS_Label9 As Libs.JS_Label

#Region "Field"
    Private btnStatus As JS_StatusButton
    Private _AP As New JS_APSetup
    Private _IV As New JS_IVSetup
    ''' <summary>
    ''' Field initializers run after the JS_Form constructor and before InitializeComponent, so
    ''' Me.MenuID is read from the base form at that point.
    ''' </summary>
    Private _Trans As New JS_Trans(Me.MenuID)
    Private _Entry As New JS_Entry(Me.MenuID)
    Private _Stamp As New JS_Stamp(Me.MenuID)

    Private _dt As New DataTable
    Private _dtD As New DataTable

    ''' <summary>
    ''' 資料顯示處理物件
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents bds As New BindingSource

    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base dispose run even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
