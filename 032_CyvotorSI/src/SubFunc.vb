Imports Cyvotor.Libs
Imports Cyvotor.Libs.AP_Code
Imports Cyvotor.Libs.Power
Imports Cyvotor.Libs.Common
Imports Cyvotor.CZ.Common

Module SubFunc
    Public Function CF_SalemanByObject(ByVal _ObjectID As String) As String
        Dim _Data As New DataTable
        Dim _Key(0) As String
        Dim _Value(0) As Object
        _Key(0) = "@ObjectID" : _Value(0) = _ObjectID
        _Data = JS_fReturnDataTable("SELECT dbo.CF_SalemanByObject(@ObjectID)", _Key, _Value, False)

        ' Returns an empty string when the query yields no row, so this path never returns
        ' Nothing.
        If _Data.Rows.Count > 0 Then
            Return CStr(_Data.Rows(0).Item(0))
        Else
            Return ""
        End If
    End Function
End Module
