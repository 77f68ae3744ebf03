''' <summary>
''' The rules of the item list screen that need no screen: the next item code of a group (btnCreate),
''' the two inverse unit factors and the line that shows them, and the item name with its group name.
''' </summary>
Public Module CF_ItemCode
    ''' <summary>
    ''' The next code after the highest number among the codes: by group, only codes that are the
    ''' prefix followed by digits count; otherwise the trailing digits of every code count. The number
    ''' is padded with zeros so that the code is _Length characters long.
    ''' </summary>
    Public Function NextItemID(ByVal _Prefix As String, ByVal _IDs As IEnumerable(Of String), ByVal _Length As Integer, ByVal _IsByGroup As Boolean) As String
        Dim _Max As Long = 0
        For Each _ID As String In _IDs
            Dim _Tail As String
            If _IsByGroup Then
                If Not _ID.StartsWith(_Prefix, StringComparison.OrdinalIgnoreCase) Then Continue For
                _Tail = _ID.Substring(_Prefix.Length)
            Else
                Dim i As Integer = _ID.Length
                While i > 0 AndAlso Char.IsDigit(_ID(i - 1))
                    i -= 1
                End While
                _Tail = _ID.Substring(i)
            End If
            If _Tail = "" OrElse Not _Tail.All(AddressOf Char.IsDigit) OrElse _Tail.Length > 18 Then Continue For
            _Max = Math.Max(_Max, CLng(_Tail))
        Next
        Return _Prefix & (_Max + 1).ToString().PadLeft(Math.Max(_Length - _Prefix.Length, 1), "0"c)
    End Function

    ''' <summary>
    ''' Factor 2->1 from factor 1->2 and back; a zero factor has no inverse and gives zero.
    ''' </summary>
    Public Function FactorInverse(ByVal _Factor As Decimal) As Decimal
        If _Factor = 0 Then Return 0
        Return Math.Round(1D / _Factor, 6)
    End Function

    ''' <summary>
    ''' "1 UM1 = f1 UM2; 1 UM2 = f2 UM1", or "" until both units are chosen.
    ''' </summary>
    Public Function FactorText(ByVal _UMID1 As String, ByVal _UMID2 As String, ByVal _Factor1 As Decimal, ByVal _Factor2 As Decimal) As String
        If _UMID1 = "" OrElse _UMID2 = "" Then Return ""
        Return "1 " & _UMID1 & " = " & _Factor1.ToString("#,##0.######") & " " & _UMID2 & "; 1 " & _UMID2 & " = " & _Factor2.ToString("#,##0.######") & " " & _UMID1
    End Function

    ''' <summary>
    ''' The item name led by its group name, once.
    ''' </summary>
    Public Function ItemNameOf(ByVal _GrpName As String, ByVal _ItemName As String) As String
        If _GrpName = "" OrElse _ItemName.StartsWith(_GrpName, StringComparison.OrdinalIgnoreCase) Then Return _ItemName
        Return Trim(_GrpName & " " & _ItemName)
    End Function
End Module
