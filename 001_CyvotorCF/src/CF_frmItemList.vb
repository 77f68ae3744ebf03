Imports DevComponents.AdvTree
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CF_frmItemList
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnProImp2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtItemName2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label39 As Cyvotor.Libs.JS_Label

    ''' <summary>
    ''' Created with the form, so it is never Nothing when the form's own code first runs.
    ''' </summary>
    Dim _AP As New JS_APSetup 'Access Permission
    Private _ControlCreated As Boolean
    ''' <summary>
    ''' Both tables are created with the form, before the constructor body runs, so they exist
    ''' before any data is loaded. Code reading them must still cope with zero rows and zero
    ''' columns.
    ''' </summary>
    Dim _dt As New DataTable, _dtPro As New DataTable
    ''' <summary>
    ''' WithEvents means that assigning another BindingSource to this field moves every Handles
    ''' handler onto the new instance and detaches it from the old one.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    Private _IsFactorChanging As Boolean = False
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch any control on this form.
    ''' ProgressChanged and RunWorkerCompleted are raised back on the calling thread when
    ''' RunWorkerAsync is started from the UI thread, so results are applied there.
    ''' </summary>
    Private WithEvents bwk As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Field initializers below this class's declarations have already run when this line executes,
    ''' but the controls exist only after InitializeComponent. Any setup that touches a control must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be gone, so the designer container is released only on the True
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form's own cleanup still runs when disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
