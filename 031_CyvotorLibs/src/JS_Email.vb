Imports System.Data.SqlClient
Public Class JS_Email
#Region "Properties"

    Public Property UserName As String
    Public Property EmailAddress As String
    Public Property EmailName As String
    Public Property EmailUser As String
    Public Property EmailPass As String
    Public Property EmailHost As String
    Public Property EmailPort As String
    Public Property IsSSL As String

#End Region

#Region "New"
    Public Sub New()
        Load()
    End Sub
#End Region

#Region "Subs"

    ''' <summary>
    ''' Copies the row for JS_UserID into the properties. Only the first row is read, and when no
    ''' row matches every property stays Nothing.
    ''' </summary>
    Private Sub Load()
        Dim _Dt As New DataTable
        Dim _Sql As String
        Dim _Str(0 To 0) As String
        Dim _Obj(0 To 0) As Object
        'Load
        _Sql = "SELECT UserID, UserName, EmailAddress, EmailName, EmailUser, EmailPass, EmailHost, EmailPort, IsSSL FROM AP_tblUserList WHERE (UserID=@UserID)"
        _Str(0) = "@UserID" : _Obj(0) = JS_UserID
        _Dt = JS_fReturnDataTable(_Sql, _Str, _Obj, False)
        If _Dt.Rows.Count > 0 Then
            'Get values 
            EmailAddress = JS_fIsNull(_Dt.Rows(0).Item("EmailAddress"), "")
            EmailName = JS_fIsNull(_Dt.Rows(0).Item("EmailName"), "")
            EmailUser = JS_fIsNull(_Dt.Rows(0).Item("EmailUser"), "")
            EmailHost = JS_fIsNull(_Dt.Rows(0).Item("EmailHost"), "")
            ' Port and IsSSL get numeric second arguments (587 and 1), while the text columns get
            ' empty strings. Because the properties are String, those numbers are stored as text.
            EmailPort = JS_fIsNull(_Dt.Rows(0).Item("EmailPort"), 587)
            IsSSL = JS_fIsNull(_Dt.Rows(0).Item("IsSSL"), 1)
            UserName = JS_fIsNull(_Dt.Rows(0).Item("UserName"), "")
            'Giai ma password
            If Not IsDBNull(_Dt.Rows(0).Item("EmailPass")) Then
                EmailPass = AP_Code.DeCodeASCI(JS_fIsNull(_Dt.Rows(0).Item("EmailPass"), ""))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the eight settings for JS_UserID to AP_spUserEmail_Save in one transaction. It returns
    ''' True only after the commit; otherwise it shows the error and returns False.
    ''' </summary>
    Public Function Save() As Boolean
        Dim _Result As Boolean = False
        Dim _Sql As String
        Dim _Cnn As SqlConnection : Dim _Cmd As SqlCommand
        '------------------------------------------------------------------------
        _Cnn = New SqlConnection(AP_Code.CNN())
        _Cmd = New SqlCommand
        Dim myTrans As SqlTransaction = Nothing
        Try
            'Open DB
            _Cnn.Open()
            'Begin Tran
            myTrans = _Cnn.BeginTransaction("A")
            With _Cmd
                ' CommandTimeout 0 lets the procedure run without a time limit.
                .Connection = _Cnn : .CommandTimeout = 0 : .Transaction = myTrans : .Parameters.Clear()
                'Save
                .CommandType = CommandType.StoredProcedure : .CommandText = "AP_spUserEmail_Save"
                .Parameters.AddWithValue("@UserID", JS_UserID)
                .Parameters.AddWithValue("@EmailName", EmailName)
                .Parameters.AddWithValue("@EmailAddress", EmailAddress)
                .Parameters.AddWithValue("@EmailUser", EmailUser)
                .Parameters.AddWithValue("@EmailPass", EmailPass)
                .Parameters.AddWithValue("@EmailHost", EmailHost)
                .Parameters.AddWithValue("@EmailPort", EmailPort)
                .Parameters.AddWithValue("@IsSSL", IsSSL)
                .ExecuteNonQuery()
                'End Save
            End With
            myTrans.Commit()
            _Result = True
        Catch ex As Exception
            ' myTrans is still Nothing when Open or BeginTransaction fails. A failed rollback is
            ' swallowed so the original error is the one shown.
            Try
                myTrans.Rollback()
            Catch ex2 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection and command are released either
            ' way.
            _Cnn.Close() : _Cnn.Dispose() : _Cmd.Dispose()
        End Try
        Return _Result
    End Function

#End Region

End Class

''' <summary>
''' Each entry is a two-element string array, with the display name at index 0 and the address at
''' index 1.
''' </summary>
Public Class JS_EmailList
#Region "Propertise"

    Public Property Emails As List(Of Array)

#End Region

#Region "New"
    Public Sub New()
        Emails = New List(Of Array)
    End Sub

    Public Sub New(_EmailName As String, _EmailAddress As String)
        Emails = New List(Of Array)
        Dim _Row() As String = {_EmailName, _EmailAddress}
        Emails.Add(_Row)
    End Sub
#End Region

#Region "Sub"
    Public Sub Add(_EmailName As String, _EmailAddress As String)
        Dim _Row() As String = {_EmailName, _EmailAddress}
        Emails.Add(_Row)
    End Sub
#End Region
End Class
