' Holds the employee list form's shared state: two binding sources, one DataTable per category of
' employee data, and a salary entry object. It also has a constructor that builds the designer
' controls and a Dispose that releases them.
Imports Cyvotor.Libs

Partial Public Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    Private Property bds As BindingSource = New BindingSource
    Private Property pic As BindingSource = New BindingSource
#Region "Variables"
    Private _dtList As New DataTable
    Private _dtSalary As New DataTable
    ''' <summary>
    ''' Field initializers like this one run before the constructor body, so the object already
    ''' exists when InitializeComponent is called.
    ''' </summary>
    Private _EntrySalary As New JS_Entry("HRS")
    Private _dtJob As New DataTable
    Private _dtFamily As New DataTable
    Private _dtFile As New DataTable
    Private _dtExp As New DataTable
    Private _dtDegree As New DataTable

    Private _dtPIT As New DataTable
    Private _dtInsur As New DataTable
    Private _dtIncome As New DataTable
    Private _dtContract As New DataTable
    Private _dtBHYT As New DataTable
    Private _dtAccid As New DataTable
    Private _dtVL As New DataTable
    Private _dtPause As New DataTable


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure base disposal still runs if releasing the component list throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
