' Partial form class whose constructor builds its controls through InitializeComponent and whose
' Dispose frees the component container before base disposal; its fields hold controls and helper
' objects, three of them built from MenuID.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IV_frmTransferItem
    Inherits Cyvotor.Libs.JS_Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if freeing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtTransporterName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbTransporterID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents lblIRSMRowID As DevComponents.DotNetBar.LabelItem

    Private _AP As New Libs.JS_APSetup
    ''' <summary>
    ''' Field initializers run before the body of New, so these objects get MenuID as it stands
    ''' then, before InitializeComponent.
    ''' </summary>
    Private _Trans As New Libs.JS_Trans(MenuID)
    Private _Entry As New Libs.JS_Entry(MenuID)
    Private _Stamp As New Libs.JS_Stamp(MenuID)
    Private _dt As New DataTable
    Private _dtD As New DataTable
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private btnStatus As Libs.JS_StatusButton
End Class
