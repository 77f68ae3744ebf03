''' <summary>
''' Đổi đơn vị đo
''' </summary>
Public Class JS_UMFactor
#Region "Properties"
    Property ItemID As String
    Property UMID1 As String
    Property UMID2 As String
    Property Value As Decimal
    Property Factor As Decimal
#End Region
#Region "Methods"
    ''' <summary>
    ''' Asks the database function CF_sfUMFactor for the result from the item, both units and Value,
    ''' so all four properties should be set before calling.
    ''' </summary>
    Public Sub FactorGet()
        Dim sSQL = "SELECT dbo.CF_sfUMFactor(@ItemID,@UMID1,@UMID2,@Value)"
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable(sSQL, New String() {"@ItemID", "@UMID1", "@UMID2", "@Value"}, _
                                      New Object() {ItemID, UMID1, UMID2, Value}, False)
        ' When no row comes back, Factor keeps its previous value.
        If dt.Rows.Count > 0 Then
            Factor = dt.Rows(0)(0)
        End If
    End Sub
#End Region
#Region "New Records"
    Public Sub New()
        MyBase.New()

    End Sub
#End Region
End Class
