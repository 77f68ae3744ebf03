' Designer-side part of a form built on the library's JS_Form base, holding its helper objects,
' the list and detail objects, two state flags and its WithEvents control fields. Field
' initializers run after the base constructor and before InitializeComponent, so the MenuID-based
' helpers get whatever MenuID the base has set by then.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IV_frmIERequired : Inherits Libs.JS_Form

#Region "Common code"

    Private _AP As New Libs.JS_APSetup
    Private _PM As New Libs.JS_PMSetup
    ''' <summary>
    ''' Me.MenuID is read once here at construction, so later changes to it do not reach these
    ''' helpers.
    ''' </summary>
    Private _Trans As New Libs.JS_Trans(Me.MenuID)
    Private _Entry As New Libs.JS_Entry(Me.MenuID)
    Private _Stamp As New Libs.JS_Stamp(Me.MenuID)

    Private _List As New IV_clsIERequired
    Private _Detail As New IV_clsIERequiredDetail

    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Private _ControlCreated, _IsCalculating As Boolean
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' components stays Nothing until something assigns it, so the check avoids a null
            ' call.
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
    ''' WithEvents makes any Handles clauses for a control attach whenever its field is assigned.
    ''' </summary>
    Friend WithEvents Machine As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblPMID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevReceiver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevShipper As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbIVTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbRQTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbExecutorID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnTruck As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAllo As DevComponents.DotNetBar.ButtonItem

End Class
