' Declares the designer side of a form derived from JS_Form: its controls, a few private data
' fields, its constructor and its disposal. The controls are Friend WithEvents fields, so handlers
' in any part of the partial class can bind to them with Handles clauses. The constructor calls
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up.
Imports Cyvotor.Libs.JS_Style
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CF_frmItemGrpList
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new instance to one of these fields moves any Handles-bound
    ''' handlers to that instance.
    ''' </summary>
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCateID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudExcPer As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudImpPer As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudzRatio As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiFLevel As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
    Friend WithEvents chkIsUseGrpID As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents chkIsUseGrpName As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiLength As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsAutoByGrpID As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents dgvPro As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiFGood As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkIsHRM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsERP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtDashText As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStageID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
    Friend WithEvents cmbPkgUMID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiItem As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtiFGood As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtiItem As Cyvotor.Libs.JS_TextBox

#Region "Field"
    Private _AP As New Libs.JS_APSetup
    Private _ControlCreated As Boolean
    ''' <summary>
    ''' Both tables are created empty with the form, so code that reads them before they are filled
    ''' sees zero rows rather than Nothing.
    ''' </summary>
    Private _dt As New DataTable
    Private _dtPro As New DataTable
#End Region

#Region "Constructor"
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
#End Region

#Region "Property"
    ''' <summary>
    ''' Created with the form, so it is not Nothing when handlers first run, and WithEvents lets
    ''' them use Handles bds.
    ''' </summary>
    Private WithEvents bds As New BindingSource
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the container throws, so the base
        ' form's cleanup is not skipped.
        Try
            ' When disposing is False, only the base class runs, and the Nothing check covers a
            ' container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
