' Designer half of a partial WinForms form that inherits Cyvotor.Libs.JS_Form. The constructor
' calls InitializeComponent, and Dispose releases the components container before handing off to
' the base class. The rest of the class is fields: the form's controls, an empty pair of
' DataTables, a BindingSource and four Boolean flags, all created or defaulted when the form is
' constructed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class IM_frmImportConfirm
    Inherits Cyvotor.Libs.JS_Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the container throws.
        Try
            ' When disposing is False, managed objects are left alone. The container may also be
            ' Nothing when no component was ever added.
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
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents JS_Label22 As Libs.JS_Label
    Friend WithEvents cldConfirmDate As Libs.JS_Date
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel3 As Libs.JS_Panel
    Friend WithEvents txtDevLicense As Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Libs.JS_Label
    Friend WithEvents txtDevMobile As Libs.JS_TextBox
    Friend WithEvents JS_Label13 As Libs.JS_Label
    Friend WithEvents txtDevDriver As Libs.JS_TextBox
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents txtDevTruck As Libs.JS_TextBox
    Friend WithEvents JS_Label10 As Libs.JS_Label
    Friend WithEvents txtDevReceiver As Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Libs.JS_Label
    Friend WithEvents txtDevShipper As Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Libs.JS_Label
    Friend WithEvents txtDevAddress As Libs.JS_TextBox
    Friend WithEvents JS_Label17 As Libs.JS_Label
    Friend WithEvents txtDevName As Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Libs.JS_Label
    Friend WithEvents txtDevNumber As Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Libs.JS_Label
    Friend WithEvents chkIsFixedCost As Libs.JS_CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents JS_GridBar1 As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnAllo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents nudiStatus As Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Libs.JS_NumericUpDown

#Region " Members "
    ''' <summary>
    ''' Field initializers run before the constructor body, so these tables start empty with no
    ''' columns and are never Nothing.
    ''' </summary>
    Private _AP As New Libs.JS_APSetup
    Private _dt As New DataTable
    Private _dtD As New DataTable
#End Region


#Region " Properties "
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' Only _IsImport starts True; the other three flags start False.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    Private _IsCalculating As Boolean = False
    Private _IsImport As Boolean = True
    Private _FormLoading As Boolean = False
#End Region


End Class
