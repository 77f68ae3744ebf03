' Carries the parameters of one report run on top of an ActiveReports 3 report: the calling form
' fills these properties before Run, and the report's own code can read them back. Every property
' is a plain get/set over a private field with no checks or side effects, so values are stored
' exactly as given, including Nothing. A field that is never set keeps its default: Nothing for
' the strings except GroupText and ReportCaption (which start empty), Date.MinValue for the two
' dates, and 0 for the three Byte options.
Imports DevComponents.DotNetBar

Public Class AR_Report
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Private _Tag As String
    Private _SQL As String
    Private _RunID As String
    Private _FromPeriodID As String
    Private _ToPeriodID As String
    Private _FromDate As Date
    Private _ToDate As Date
    ''' <summary>
    ''' LangValue, CurrencyValue and GroupValue are Byte, so only 0 to 255 fit; a caller assigning a
    ''' larger Integer fails at that conversion, not inside these setters.
    ''' </summary>
    Private _LangValue As Byte
    Private _CurrencyValue As Byte
    Private _GroupValue As Byte
    ''' <summary>
    ''' Starts as an empty string, so a report that reads GroupText gets "" when the caller never
    ''' sets it; assigning Nothing through the property still stores Nothing.
    ''' </summary>
    Private _GroupText As String = ""

    ''' <summary>
    ''' The load handler in CZ_frmARMaster copies the four IsHideG flags onto the report but never
    ''' sets IsHeaderShow, IsFooterShow or ReportCaption, so runs started there keep these defaults.
    ''' </summary>
    Private _IsHeaderShow As Boolean = False
    Private _IsFooterShow As Boolean = False
    Private _ReportCaption As String = ""
    Private _IsHideG1 As Boolean = False
    Private _IsHideG2 As Boolean = False
    Private _IsHideG3 As Boolean = False
    Private _IsHideG4 As Boolean = False


    ''' <summary>
    ''' With no access modifier, Visual Basic makes a class property Public, so this one is
    ''' reachable just like IsHideG2 to IsHideG4.
    ''' </summary>
    Property IsHideG1() As Boolean
        Get
            Return Me._IsHideG1
        End Get
        Set(ByVal value As Boolean)
            _IsHideG1 = value
        End Set
    End Property
    Public Property IsHideG2() As Boolean
        Get
            Return Me._IsHideG2
        End Get
        Set(ByVal value As Boolean)
            Me._IsHideG2 = value
        End Set
    End Property
    Public Property IsHideG3() As Boolean
        Get
            Return Me._IsHideG3
        End Get
        Set(ByVal value As Boolean)
            Me._IsHideG3 = value
        End Set
    End Property
    Public Property IsHideG4() As Boolean
        Get
            Return Me._IsHideG4
        End Get
        Set(ByVal value As Boolean)
            Me._IsHideG4 = value
        End Set
    End Property

    Public Property ReportCaption() As String
        Get
            Return Me._ReportCaption
        End Get
        Set(ByVal value As String)
            Me._ReportCaption = value
        End Set
    End Property

    Public Property IsHeaderShow() As Boolean
        Get
            Return Me._IsHeaderShow
        End Get
        Set(ByVal value As Boolean)
            Me._IsHeaderShow = value
        End Set
    End Property
    Public Property IsFooterShow() As Boolean
        Get
            Return Me._IsFooterShow
        End Get
        Set(ByVal value As Boolean)
            Me._IsFooterShow = value
        End Set
    End Property

    ''' <summary>
    ''' CZ_frmARMaster stores its EntryID here before running the report.
    ''' </summary>
    Public Property Tag() As String
        Get
            Return Me._Tag
        End Get
        Set(ByVal value As String)
            Me._Tag = value
        End Set
    End Property
    Public Property FromPeriodID() As String
        Get
            Return Me._FromPeriodID
        End Get
        Set(ByVal value As String)
            Me._FromPeriodID = value
        End Set
    End Property
    Public Property ToPeriodID() As String
        Get
            Return Me._ToPeriodID
        End Get
        Set(ByVal value As String)
            Me._ToPeriodID = value
        End Set
    End Property
    ''' <summary>
    ''' FromDate and ToDate are stored independently; nothing here requires FromDate to be on or
    ''' before ToDate.
    ''' </summary>
    Public Property FromDate() As Date
        Get
            Return Me._FromDate
        End Get
        Set(ByVal value As Date)
            Me._FromDate = value
        End Set
    End Property
    Public Property ToDate() As Date
        Get
            Return Me._ToDate
        End Get
        Set(ByVal value As Date)
            Me._ToDate = value
        End Set
    End Property
    ''' <summary>
    ''' The form assigns the same SQL text both here and to the AR_DataSource it binds as
    ''' DataSource, so the two copies match for any run started from that form.
    ''' </summary>
    Public Property SQL() As String
        Get
            Return Me._SQL
        End Get
        Set(ByVal value As String)
            Me._SQL = value
        End Set
    End Property
    Public Property RunID() As String
        Get
            Return Me._RunID
        End Get
        Set(ByVal value As String)
            Me._RunID = value
        End Set
    End Property
    Public Property LangValue() As Byte
        Get
            Return Me._LangValue
        End Get
        Set(ByVal value As Byte)
            Me._LangValue = value
        End Set
    End Property
    Public Property CurrencyValue() As Byte
        Get
            Return Me._CurrencyValue
        End Get
        Set(ByVal value As Byte)
            Me._CurrencyValue = value
        End Set
    End Property

    Public Property GroupValue() As Byte
        Get
            Return Me._GroupValue
        End Get
        Set(ByVal value As Byte)
            Me._GroupValue = value
        End Set
    End Property

    Public Property GroupText() As String
        Get
            Return Me._GroupText
        End Get
        Set(ByVal value As String)
            Me._GroupText = value
        End Set
    End Property
End Class
