' Holds the form's working state: setup, transaction, entry and stamp helpers built with "SO", two
' data tables, a binding source and flags, while the constructor only builds designer controls.
Imports Cyvotor.Libs
Partial Public Class SI_frmSellingOrderCZ
    Inherits JS_Form
#Region "/// Declare Value ///"
    Dim _AP As New JS_APSetup
    Dim _SI As New JS_SISetup
    Dim _Trans As New JS_Trans("SO")
    Dim _Entry As New JS_Entry("SO")
    Dim _Stamp As New JS_Stamp("SO")
    Dim _dt As New DataTable
    Dim _dtD As New DataTable
    ''' <summary>
    ''' WithEvents lets methods with a Handles bds clause receive this binding source's events.
    ''' </summary>
    Dim WithEvents bds As New BindingSource
    Dim _ControlCreated As Boolean = False
    Dim _IsCalculating As Boolean = False
    Dim btnStatus As JS_StatusButton
    Dim _FormLoading As Boolean = False
    Dim _RowID As String
    Dim _iItem As Byte
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
