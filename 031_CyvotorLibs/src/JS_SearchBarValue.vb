''' <summary>
''' Pairs a column name with a value and an operator string; ColumnFunc stays "=" unless the
''' three-argument constructor replaces it.
''' </summary>
Public Class JS_SearchBarValue
    Public Property ColumnName As String
    Public Property ColumnValue As Object
    Public Property ColumnFunc As String = "="

    Public Sub New()

    End Sub
    Public Sub New(_Name As String, _Value As Object)
        ColumnName = _Name
        ColumnValue = _Value
    End Sub

    Public Sub New(_Name As String, _Value As Object, _Func As String)
        ColumnName = _Name
        ColumnValue = _Value
        ColumnFunc = _Func
    End Sub
End Class
