' Hosts an ActiveReports viewer (Viewer1) and report (rpt) in a form, and carries report
' parameters such as periods, dates, language, currency, grouping, store, object and account as
' public properties for callers to fill before showing it. On load the form takes its name from
' the viewed document and switches to continuous scrolling, while the viewer's own load adjusts
' the toolbar. Toolbar clicks are routed by tool Id: one raises AftPrint, one reruns and prints
' rpt directly, and two jump to the first or last page. When rpt starts, its name is rebuilt from
' its type text.
Imports Cyvotor.Libs

Public Class AR_FormMaster : Inherits JS_Form
    Public ARLic As String = "licenseuser,ExampleCompany,LICENSE-KEY-PLACEHOLDER"
    Public Sub New()
        MyBase.new()
        InitializeComponent()
    End Sub

#Region " Property "
    '''''###'- Property Check Name Report for HideGroup
    Public Property IsHideG1() As Boolean = False
    ''' <summary>
    ''' Without an access modifier these are Public, like IsHideG1, and all start as False.
    ''' </summary>
    Property IsHideG2() As Boolean = False
    Property IsHideG3() As Boolean = False
    Property IsHideG4() As Boolean = False

    Public Property IsLayout() As Boolean = False

    Public Property FromPeriodID() As String
    Public Property ToPeriodID() As String

    Public Property FromDate() As DateTime
    Public Property ToDate() As DateTime

    Public Property LangValue() As Byte
    Public Property CurrencyValue() As Byte
    Public Property GroupValue() As Byte
    Public Property GroupText() As String
    Public Property SQL() As String
    Public Property StoreID() As String
    Public Property EntryID() As String
    Public Property iStore() As Byte
    Public Property ObjectID As String
    Public Property iObject As Byte
    Public Property AccountID As String
    Public Property iAccount As Byte
#End Region

    Private Sub VT_ARFormMaster_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Focus()
    End Sub

    Private Sub VT_ARFormMaster_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        System.GC.Collect()
    End Sub

    Private Sub TVARMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name comes from whatever document Viewer1 holds when Load fires, so one assigned
        ' later leaves the form's name unchanged.
        Me.Name = Viewer1.Document.Name
        Viewer1.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Continuous
    End Sub


    Private Sub Viewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Viewer1.Load

        ' Tool 2 is enabled because ToolClick turns its click into the AftPrint event; tools 19
        ' and 20 are hidden.
        Viewer1.Toolbar.Tools.ToolById(2).Enabled = True
        Viewer1.Toolbar.Tools.ToolById(19).Visible = False
        Viewer1.Toolbar.Tools.ToolById(20).Visible = False

    End Sub

    Public Delegate Sub OnAftPrint(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Raised only from ToolClick for tool Id 2, passing the toolbar's sender rather than the form.
    ''' </summary>
    Public Event AftPrint As OnAftPrint

    Private Sub Viewer1_ToolClick(ByVal sender As System.Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) Handles Viewer1.ToolClick
        Select Case e.Tool.Id
            Case 2
                RaiseEvent AftPrint(sender, New System.EventArgs)
            Case 200
                ' Run rebuilds rpt's document first, so Print works on freshly generated pages
                ' rather than on what the viewer shows.
                rpt.Run(False)
                rpt.Document.Print(False, False, False)
            Case 298
                Viewer1.ReportViewer.CurrentPage = 1
            Case 299
                ' Pages.Count is the last page because CurrentPage counts from 1, as case 298
                ' shows.
                Viewer1.ReportViewer.CurrentPage = Viewer1.Document.Pages.Count
        End Select
    End Sub

    Private Sub rpt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles rpt.ReportStart
        ' InStr is 1-based but Substring is 0-based, so this keeps the text after the first dot.
        ' For "Cyvotor.ALL.RptX", Pos=8 and Len=8, which gives "ALL.RptX". With no dot, Pos is 0
        ' and the whole string is kept.
        Dim Pos As Integer = InStr(rpt.ToString, ".")
        Dim Len As Integer = rpt.ToString.Length - Pos
        rpt.Name = rpt.ToString.Substring(Pos, Len)
    End Sub
End Class
