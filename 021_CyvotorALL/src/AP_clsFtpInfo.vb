Imports System.IO
Imports System.Net
Imports Cyvotor.Libs

''' <summary>
''' The FTP store of attached files: GetFtpInfo reads the server, login and root folder of the
''' attachments from AP_tblFtpInfo; the other methods work in the folder ServerAddr points at.
''' </summary>
Public Class AP_clsFtpInfo
    ''' <summary>
    ''' Every URL built here is ServerAddr followed by "/" and a name, so a trailing slash on
    ''' ServerAddr gives a double slash.
    ''' </summary>
    Property ServerAddr As String = ""
    Property UserName As String = ""
    Property Password As String = ""
    Property ObjFolder As String = ""

    Public Sub GetFtpInfo()
        Dim _DataTable As DataTable = Data.JS_fReturnDataTable("SELECT * FROM AP_tblFtpInfo", False)
        ' With no row, all four properties keep their values, which are empty strings on a new
        ' object.
        If _DataTable.Rows.Count <= 0 Then Exit Sub
        With _DataTable.Rows(0)
            ServerAddr = Funs.JS_fIsNull(.Item("ServerAddr"), "")
            UserName = Funs.JS_fIsNull(.Item("UserName"), "")
            Password = Funs.JS_fIsNull(.Item("Password"), "")
            ObjFolder = Funs.JS_fIsNull(.Item("ObjFolder"), "")
        End With
    End Sub

    Private Function Request(ByVal _Name As String, ByVal _Method As String) As FtpWebRequest
        ' An empty _Name addresses ServerAddr itself, which the listing calls need. Otherwise
        ' "docs" gives ServerAddr & "/docs".
        Dim _Request As FtpWebRequest = CType(WebRequest.Create(ServerAddr & IIf(_Name = "", "", "/" & _Name)), FtpWebRequest)
        _Request.Method = _Method
        _Request.Credentials = New NetworkCredential(UserName, Password)
        Return _Request
    End Function

    Private Function Client() As WebClient
        Return New WebClient With {.Credentials = New NetworkCredential(UserName, Password)}
    End Function

    Public Function ServerCheck() As Boolean
        Try
            ' Any failure, from a malformed address to a refused login, gives False. The response
            ' is closed at once.
            Request("", WebRequestMethods.Ftp.ListDirectory).GetResponse().Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The names in the current folder, in a table with one column Name.
    ''' </summary>
    Public Function GetFileList() As DataTable
        Dim _List As New DataTable
        _List.Columns.Add("Name", GetType(String))
        Using _Response As WebResponse = Request("", WebRequestMethods.Ftp.ListDirectory).GetResponse(), _Reader As New StreamReader(_Response.GetResponseStream())
            Do While _Reader.Peek() >= 0
                ' Trailing slashes are cut before GetFileName, so "sub/" gives "sub" and "a/b.pdf"
                ' gives "b.pdf". Blank names are skipped.
                Dim _Name As String = Path.GetFileName(_Reader.ReadLine().TrimEnd("/"c))
                If _Name <> "" Then _List.Rows.Add(_Name)
            Loop
        End Using
        Return _List
    End Function

    Public Function DirectoryExists(ByVal _Name As String) As Boolean
        ' The name listing does not tell files from folders, so a file with this name also counts.
        ' Found means JS_fFindInTable returned 0 or more.
        Return Data.JS_fFindInTable(GetFileList(), "Name", _Name) >= 0
    End Function

    Public Sub CreateDirectory(ByVal _Name As String)
        ' An FTP error status reaches the caller as a WebException from GetResponse.
        Request(_Name, WebRequestMethods.Ftp.MakeDirectory).GetResponse().Close()
    End Sub

    Public Sub UploadFile(ByVal _LocalFile As String)
        Using _Client As WebClient = Client()
            ' Only the file name of the local path is kept: C:\tmp\a.pdf goes to ServerAddr &
            ' "/a.pdf".
            _Client.UploadFile(ServerAddr & "/" & Path.GetFileName(_LocalFile), _LocalFile)
        End Using
    End Sub

    Public Sub DownloadFile(ByVal _Folder As String, ByVal _Name As String)
        Using _Client As WebClient = Client()
            ' _Name serves as both the remote name and the local name, so a.pdf with folder C:\in
            ' lands at C:\in\a.pdf.
            _Client.DownloadFile(ServerAddr & "/" & _Name, Path.Combine(_Folder, _Name))
        End Using
    End Sub

    Public Sub DeleteFile(ByVal _Name As String)
        Request(_Name, WebRequestMethods.Ftp.DeleteFile).GetResponse().Close()
    End Sub
End Class
