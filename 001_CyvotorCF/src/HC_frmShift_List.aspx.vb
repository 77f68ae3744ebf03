' Designer half of a list form built on JS_Form that holds a setup object, a data table and a
' binding source, and releases its designer components before the base form on disposal.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HC_frmShiftList
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Khai bao bien"

    Private _HR As New JS_HRSetup
    Private _dt As New DataTable
    ''' <summary>
    ''' WithEvents lets this class's methods handle the binding source's events with Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents bds As New BindingSource

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
