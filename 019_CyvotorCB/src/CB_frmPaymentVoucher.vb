<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CB_frmPaymentVoucher
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim _apSetup As New Cyvotor.Libs.JS_APSetup()
    Dim _cbSetup As New Cyvotor.Libs.JS_CBSetup()
    ''' <summary>
    ''' These field initializers run after the base constructor returns and before
    ''' InitializeComponent, so MenuID is read with whatever value JS_Form gave it by then. Each of
    ''' the three objects keeps that value from construction on.
    ''' </summary>
    Dim _Trans As New Cyvotor.Libs.JS_Trans(MenuID)
    Dim _Entry As New Cyvotor.Libs.JS_Entry(MenuID)
    Dim _Stamp As New Cyvotor.Libs.JS_Stamp(MenuID)
    ''' <summary>
    ''' Each form instance gets its own header and detail tables. Two open vouchers never share
    ''' rows.
    ''' </summary>
    Dim _dataTable As New DataTable
    Dim _detailTable As New DataTable

    ''' <summary>
    ''' WithEvents means a new BindingSource assigned here takes over any Handles clauses. The old
    ''' instance stops raising them.
    ''' </summary>
    Dim WithEvents Bindings As New BindingSource
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Dim _CashID As String = "111%"
    Dim btnStatus As Cyvotor.Libs.JS_StatusButton
    Dim _FormLoading As Boolean = False

    ''' <summary>
    ''' Field initializers have already run by now, so the setup and stamp objects exist before any
    ''' control is created or its events fire.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The check is needed because components stays Nothing when no designer component
            ' asked for a container. When disposing is False, this is a finalizer call and managed
            ' objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base form release its handle even if disposing the
            ' component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
