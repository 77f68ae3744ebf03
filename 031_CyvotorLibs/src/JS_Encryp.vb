Imports System.Security.Cryptography
Public Class JS_Encryp

#Region "New"
    Sub New(_SaltString As String)
        _Salt = _SaltString 'Pass
    End Sub

#End Region

#Region "Property"

    Dim _Salt As String

#End Region

#Region "Sub"

    Public Function Encode(_Text As String) As String
        _Text = _Text & _Salt & "159357123"
        Dim md5 As MD5 = MD5.Create()

        Dim inputBytes() As Byte = _
            System.Text.Encoding.Unicode.GetBytes(_Text)

        Dim hash() As Byte = md5.ComputeHash(inputBytes)

        ' step 2, convert byte array to hex string
        Dim sb As New System.Text.StringBuilder()
        For i As Integer = 0 To hash.Length - 1
            sb.Append(hash(i).ToString("X2"))
        Next

        Return sb.ToString()
    End Function


    Public Function VerifyCode(_Text As String, _Encode As String) As Boolean
        ' hash input text and return true if the 
        ' hash matched the storeed value
        Dim hash As String = Encode(_Text)

        ' create a StringComparer an compare the hashes.
        Dim comparer As StringComparer = StringComparer.OrdinalIgnoreCase
        If 0 = comparer.Compare(hash, _Encode) Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
