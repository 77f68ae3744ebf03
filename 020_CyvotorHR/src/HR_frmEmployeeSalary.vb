Imports Cyvotor.Libs.JS_Function

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HR_frmEmployeeSalary
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Every WithEvents field below stays Nothing until InitializeComponent assigns it, so no
    ''' control may be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container exists only if the designer added non-control components such as
            ' ToolTip1. Managed objects are released only on an explicit Dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle and child controls even
            ' if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents nudiUF As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudiJL As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudiHI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudiSI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudWorkHour As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbPITID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudBonusSalary As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMonthlySalary As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsApp As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnApp As Cyvotor.Libs.JS_Button
    ''' <summary>
    ''' These are DotNetBar items rather than Control objects, so they are not found by walking the
    ''' form's Controls collection.
    ''' </summary>
    Friend WithEvents btnAP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnRL As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' The field initializer runs after the base constructor and before InitializeComponent, so
    ''' each form instance gets its own setup object.
    ''' </summary>
    Private _HR As Cyvotor.Libs.JS_HRSetup = New Cyvotor.Libs.JS_HRSetup
#Region "Property"
    ''' <summary>
    ''' 是否正在加载
    ''' </summary>
    ''' <remarks></remarks>
    Private _IsLoading As Boolean = False
    ''' <summary>
    ''' 员工行ID
    ''' </summary>
    ''' <remarks></remarks>
    Private Property EmpRowID As String
    ''' <summary>
    ''' 员工ID
    ''' </summary>
    ''' <remarks></remarks>
    Private Property EmployeeID As String
    ''' <summary>
    ''' 名称
    ''' </summary>
    ''' <remarks></remarks>
    Private Property EmployeeName As String
#End Region
End Class
