''' <summary>
''' Converts text to and from two reversible forms. The first is a dash-separated list of the
''' decimal values of its UTF-16 bytes. The second is Base64 TripleDES ciphertext keyed from a salt.
''' The byte-list pair works only when Pass verifies against EncrypCode through JS_Encryp, and
''' returns an empty string otherwise. Encrypt and Decrypt derive the key, mode and padding the same
''' way, so Decrypt undoes Encrypt only with the same salt.
''' </summary>
Public Class JS_Code

    Sub New()
    End Sub

    Sub New(ByVal _Pass As String)
        Pass = _Pass
    End Sub

    Public Property Pass As String

    ''' <summary>
    ''' Rebuilt on every read by encoding a fixed value with a JS_Encryp keyed by JS_OutputName;
    ''' EnCodeASCI and DeCodeASCI check Pass against it.
    ''' </summary>
    ReadOnly Property EncrypCode() As String
        Get
            Dim lc As New Cyvotor.Libs.JS_Encryp(Cyvotor.Libs.Common.JS_OutputName)
            Return lc.Encode("YOUR_SECRET_CODE")
        End Get
    End Property

    ''' <summary>
    ''' Each byte of the UTF-16 form becomes its decimal value, so "A" gives bytes 65 and 0 and the
    ''' result "65-00".
    ''' </summary>
    Public Function EnCodeASCI(_Text As String) As String
        If _Text = "" Then Return ""
        Dim c As New Cyvotor.Libs.JS_Encryp(Cyvotor.Libs.Common.JS_OutputName)
        ' When Pass does not verify, the caller gets an empty string, the same result as for empty
        ' input.
        If Not c.VerifyCode(Pass, EncrypCode) Then Return ""
        Dim ASCI As System.Text.Encoding = System.Text.Encoding.Unicode
        Dim buocas() As Byte = New Byte(0) {}
        Dim idx As Integer = 0
        Dim cpread As Integer = System.Text.Encoding.Unicode.GetByteCount(_Text)
        ' The buffer starts at one byte, and any non-empty text takes at least two UTF-16 bytes,
        ' so it is always grown to the exact byte count before GetBytes writes into it.
        If cpread >= buocas.Length Then Array.Resize(buocas, cpread)
        Dim countstring As Integer = ASCI.GetBytes(_Text, 0, _Text.Length, buocas, idx)
        idx += countstring
        Return ByteValue(buocas)
    End Function

    Public Function DeCodeASCI(_Str As String) As String
        If _Str = "" Then Return ""
        Dim c As New Cyvotor.Libs.JS_Encryp(Cyvotor.Libs.Common.JS_OutputName)
        If Not c.VerifyCode(Pass, EncrypCode) Then Return ""
        Dim ASCI As System.Text.Encoding = System.Text.Encoding.Unicode
        Dim buocas() As Byte
        Dim value As String
        buocas = Value2Byte(_Str)
        value = ASCI.GetString(buocas, 0, buocas.Length)
        Return value
    End Function

    ''' <summary>
    ''' One-digit values get a leading zero, while two- and three-digit values stay as they are, so
    ''' bytes 5, 65 and 200 give "05-65-200" with no dash after the last.
    ''' </summary>
    Private Function ByteValue(ByVal bytes() As Byte) As String
        Dim result As String = ""
        For i As Integer = 0 To bytes.Length - 1
            result += IIf((bytes(i).ToString.Length = 1), "0", "") & bytes(i).ToString() & IIf((i = bytes.Length - 1), "", "-")
        Next
        Return result
    End Function

    ''' <summary>
    ''' Each dash-separated part becomes a Byte by implicit conversion, so "05" reads as 5, and a
    ''' part that is not a number from 0 to 255 raises a conversion error.
    ''' </summary>
    Private Function Value2Byte(ByVal _Str As String) As Byte()
        Dim result() As Byte = New Byte(0) {}
        Dim buocas() As String = _Str.Split("-")

        Array.Resize(result, buocas.Length)
        For i As Integer = 0 To buocas.Length - 1
            result(i) = buocas(i)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The key is the 16-byte MD5 hash of the salt's bytes, which TripleDES accepts as a key. The
    ''' variable named UTF8 is in fact a UTF-16 UnicodeEncoding, so the salt and text are read as
    ''' UTF-16. The ciphertext comes back as Base64.
    ''' </summary>
    Public Function Encrypt(ByVal _Text As String, ByVal _Salt As String) As String

        Dim Results As Byte() = Nothing

        Dim UTF8 As New System.Text.UnicodeEncoding()
        Dim Hashprovider As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim TDESKey As Byte() = Hashprovider.ComputeHash(UTF8.GetBytes(_Salt))
        Dim TDESAlgorithm As New System.Security.Cryptography.TripleDESCryptoServiceProvider()
        Dim DataToEncrypt As Byte() = UTF8.GetBytes(_Text)
        With TDESAlgorithm
            .Key = TDESKey
            ' ECB with PKCS7 uses no IV, so the key alone fixes the output: the same text and salt
            ' always give the same Base64 string.
            .Mode = Security.Cryptography.CipherMode.ECB
            .Padding = Security.Cryptography.PaddingMode.PKCS7
        End With
        Try
            Dim Encryptor As System.Security.Cryptography.ICryptoTransform = TDESAlgorithm.CreateEncryptor
            Results = Encryptor.TransformFinalBlock(DataToEncrypt, 0, DataToEncrypt.Length)
        Catch ex As System.Exception
        Finally
            TDESAlgorithm.Clear()
            Hashprovider.Clear()
        End Try
        Return Convert.ToBase64String(Results)
    End Function

    ''' <summary>
    ''' Mirrors Encrypt step for step, including the UTF-16 encoding; only the salt used to encrypt
    ''' derives the same key.
    ''' </summary>
    Public Function Decrypt(ByVal _Text As String, ByVal _Salt As String) As String
        Dim Results As Byte() = Nothing
        Dim UTF8 As New System.Text.UnicodeEncoding()
        Dim Hashprovider As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim TDESKey As Byte() = Hashprovider.ComputeHash(UTF8.GetBytes(_Salt))
        Dim TDESAlgorithm As New System.Security.Cryptography.TripleDESCryptoServiceProvider()

        Dim DataToDecrypt As Byte() = Convert.FromBase64String(_Text)

        With TDESAlgorithm
            .Key = TDESKey
            .Mode = Security.Cryptography.CipherMode.ECB
            .Padding = Security.Cryptography.PaddingMode.PKCS7
        End With
        Try
            Dim Decryptor As System.Security.Cryptography.ICryptoTransform = TDESAlgorithm.CreateDecryptor
            Results = Decryptor.TransformFinalBlock(DataToDecrypt, 0, DataToDecrypt.Length)
        Catch ex As System.Exception
        Finally
            TDESAlgorithm.Clear()
            Hashprovider.Clear()
        End Try
        Return UTF8.GetString(Results)

    End Function

    ''' <summary>
    ''' CNN and CE each decrypt a stored value from Cyvotor.Libs.CNN, using JS_OutputName as the
    ''' salt.
    ''' </summary>
    Public Function CNN() As String
        Return Decrypt(Cyvotor.Libs.CNN.JS_CNS, Cyvotor.Libs.Common.JS_OutputName)
    End Function

    Public Function CE() As String
        Return Decrypt(Cyvotor.Libs.CNN.JS_CEC, Cyvotor.Libs.Common.JS_OutputName)
    End Function

End Class
