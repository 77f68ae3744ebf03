''' <summary>
''' Làm tròn số theo đơn vị
''' </summary>
Public Class JS_UMRound
#Region "Properties"
    Property UMID As String
    Property ValueBef As Decimal
    Property ValueAft As Decimal
    Property DecQty As Byte
#End Region
#Region "Methods"
    Private Sub Load()
        Dim dt As New DataTable
        Dim sSQL = "SELECT DecQty FROM CF_tblUMList WHERE (UMID=@UMID)"
        dt = Data.JS_fReturnDataTable(sSQL, New String() {"@UMID"}, New Object() {UMID}, False)
        If dt.Rows.Count > 0 Then
            DecQty = dt.Rows(0)(0)
        Else
            ' Units missing from CF_tblUMList fall back to four decimal places.
            DecQty = 4
        End If
    End Sub

    ''' <summary>
    ''' Stores the arguments in UMID and ValueBef, then rounds. For example, with DecQty 2, 2.345
    ''' becomes 2.34, because Decimal.Round sends midpoints to the even digit.
    ''' </summary>
    Public Function Round(ByVal sUMID As String, ByVal dValue As Decimal) As Decimal
        UMID = sUMID
        ValueBef = dValue
        Load()
        ValueAft = System.Decimal.Round(ValueBef, DecQty)
        Return ValueAft
    End Function

    ''' <summary>
    ''' Uses the UMID and ValueBef already set, and DecQty is reloaded from the table on every call.
    ''' </summary>
    Public Function Round() As Decimal
        Load()
        ValueAft = System.Decimal.Round(ValueBef, DecQty)
        Return ValueAft
    End Function
#End Region
End Class
