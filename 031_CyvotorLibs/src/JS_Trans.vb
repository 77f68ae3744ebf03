''' <summary>
''' Loại Giao dịch
''' </summary>
Public Class JS_Trans
#Region "Properties"
    Property TransID As String
    Property CodeID As String
    Property AutomaticID As String
    Property PeriodID1 As String
    Property PeriodID2 As String
    ''' <summary>
    ''' IsAuto, IsApp, IsMsg and iAppS keep these defaults when DataLoad finds no setup row for the
    ''' TransID.
    ''' </summary>
    Property IsAuto As Boolean = True
    Property IsApp As Boolean = False
    Property IsMsg As Boolean = False
    Property iAppS As Byte = 0
#End Region
#Region "Methods"
    Private Sub DataLoad()
        ' Single quotes in TransID are doubled so the value stays inside the quoted literal of the
        ' WHERE text passed to the procedure as @Where.
        Dim where = " WHERE (T.TransID='" & Replace(TransID, "'", "''") & "')"
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable("AP_spTransSetup_Load", New String() {"@Where"}, New Object() {where}, True)
        ' Only the first returned row is read, and any extra rows are ignored.
        If dt.Rows.Count > 0 Then
            AutomaticID = Funs.JS_fIsNull(dt.Rows(0)("AutomaticID"), "")
            PeriodID1 = Funs.JS_fIsNull(dt.Rows(0)("PeriodID1"), "")
            PeriodID2 = Funs.JS_fIsNull(dt.Rows(0)("PeriodID2"), "")
            ' Null text columns above become empty strings, but these flags are converted
            ' directly, so a null here throws on conversion.
            IsAuto = dt.Rows(0)("IsAuto")
            IsApp = dt.Rows(0)("IsApp")
            IsMsg = dt.Rows(0)("IsMsg")
            ' The iApp column fills iAppS, and its value must fit a Byte (0 to 255).
            iAppS = dt.Rows(0)("iApp")
        End If
    End Sub
#End Region
#Region "New Records"
    Public Sub New()
        MyBase.New()
        ' The load runs before any property can be set, so TransID is still Nothing here.
        DataLoad()
    End Sub
    Public Sub New(ByVal sTransID As String)
        MyBase.New()
        Me.TransID = sTransID
        ' TransID must be set before DataLoad, because the WHERE text is built from it.
        DataLoad()
    End Sub
#End Region
End Class
