' Holds this JS_Form's state: three helpers built from MenuID, three DataTables and a
' BindingSource; the constructor only runs InitializeComponent.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar.Controls

Partial Public Class GJ_frmJournalEntry
    Inherits JS_Form
#Region "tudien"
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' These initializers run after the base constructor but before InitializeComponent, so MenuID
    ''' is read as the base leaves it.
    ''' </summary>
    Private _Trans As New JS_Trans(Me.MenuID)
    Private _Entry As New JS_Entry(Me.MenuID)
    Private _Stamp As New JS_Stamp(Me.MenuID)
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable
    Private _dtVAT As New DataTable
    Private WithEvents bds As New BindingSource
    Private _ControlCreated As Boolean = False

    Private _IsCalculating As Boolean = False
    Private _SystemID As String = ""
    Private btnStatus As JS_StatusButton
#End Region


    Private _FormLoading As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
