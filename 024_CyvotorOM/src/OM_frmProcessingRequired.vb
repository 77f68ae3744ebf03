' Sets up the form's helper objects and data tables as fields, builds its designer controls in the
' constructor, and on disposal releases the designer component container before base cleanup.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.SuperGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OM_frmProcessingRequired
    Inherits JS_Form

    Private components As System.ComponentModel.IContainer

    Dim _AP As New JS_APSetup
    Dim _PM As New JS_OMSetup
    ''' <summary>
    ''' Field initializers run before the constructor body, so MenuID is read before
    ''' InitializeComponent.
    ''' </summary>
    Dim _Trans As New JS_Trans(MenuID)
    Dim _Entry As New JS_Entry(MenuID)
    Dim _Stamp As New JS_Stamp(MenuID)
    ''' <summary>
    ''' Each name gets its own new DataTable.
    ''' </summary>
    Dim _dtList, _dtF As New DataTable()
    Private WithEvents bds As New System.Windows.Forms.BindingSource
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Private btnStatus As JS_StatusButton

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container can be Nothing, and it is released only on explicit disposal, not
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, base cleanup still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
