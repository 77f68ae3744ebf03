' Declares the controls and working state of a form built on JS_Form: labels, panels, a tab panel,
' combo boxes for account, cost and job codes, check boxes, approval buttons and a numeric
' up-down. It also holds a transaction object, a data table and a binding source. The constructor
' calls InitializeComponent, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HR_frmAllowanceList
    Inherits Cyvotor.Libs.JS_Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), and
            ' only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form is disposed on every path, with the same disposing flag.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbSalaryAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsNoPrint As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnApp As Cyvotor.Libs.JS_Button
    Friend WithEvents btnAP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnRL As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkIsApp As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown

    ''' <summary>
    ''' Starts as Nothing, so it must be assigned before any use.
    ''' </summary>
    Private _Trans As Cyvotor.Libs.JS_Trans
    ''' <summary>
    ''' Created with the form, so it is an empty table rather than Nothing until filled.
    ''' </summary>
    Private _dt As New DataTable()
    ''' <summary>
    ''' Field initializers run before the constructor body, so this exists before
    ''' InitializeComponent runs.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    Sub New()
        InitializeComponent()
    End Sub
End Class
