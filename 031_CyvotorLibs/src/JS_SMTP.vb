' Sends HTML e-mail over SMTP using the sender account and server settings of a JS_Email instance
' created with each object. Callers set recipient, subject, body and optional attachments, then
' call Send, or pass parallel address and name arrays to send one message per address. Errors are
' shown with JS_sErrShow.
Imports System.Net
Imports System.Net.Mail
Imports System.Windows.Forms

Public Class JS_SMTP
    Private _EmailName As String = ""
    Public Property EmailName() As String
        Get
            ' When no display name was set, the recipient address itself is returned as the name.
            Return IIf(_EmailName.Equals(""), EmailTo, _EmailName)
        End Get
        Set(ByVal value As String)
            _EmailName = value
        End Set
    End Property
    Private _EmailTo As String = ""
    Public Property EmailTo() As String
        Get
            Return _EmailTo
        End Get
        Set(ByVal value As String)
            _EmailTo = value
        End Set
    End Property
    Private _EmailSubj As String = ""
    Public Property EmailSubj() As String
        Get
            Return _EmailSubj
        End Get
        Set(ByVal value As String)
            _EmailSubj = value
        End Set
    End Property
    Private _EmailMsg As String = ""
    Public Property EmailMsg() As String
        Get
            Return _EmailMsg
        End Get
        Set(ByVal value As String)
            _EmailMsg = value
        End Set
    End Property
    Private _EmailFile As List(Of System.Net.Mail.Attachment) = Nothing
    Public Property EmailFile() As List(Of System.Net.Mail.Attachment)
        Get
            Return _EmailFile
        End Get
        Set(ByVal value As List(Of System.Net.Mail.Attachment))
            _EmailFile = value
        End Set
    End Property
    Private _Email As New JS_Email
    Public Sub New()

    End Sub
    Sub Send()
        ' Sending needs both a sender address and a host in the JS_Email settings; if either is
        ' empty the method returns silently, as it does for an empty recipient.
        If Not _Email.EmailAddress.Equals("") AndAlso Not _Email.EmailHost.Equals("") Then
        Else
            Exit Sub
        End If

        If EmailTo.Equals("") Then Exit Sub
        Try
            Dim SendAs As New System.Net.Mail.MailAddress(_Email.EmailAddress, _Email.EmailName)
            Dim SendTo As New System.Net.Mail.MailAddress(EmailTo, EmailName)
            Dim myMsg As New MailMessage(SendAs, SendTo)

            With myMsg
                .Body = EmailMsg
                .Subject = EmailSubj
                .IsBodyHtml = True

                If Not EmailFile Is Nothing Then
                    ' The same Attachment objects are added to every message built from this
                    ' instance, including each message of the array overload.
                    For Each f As Attachment In EmailFile
                        .Attachments.Add(f)
                    Next
                End If
            End With

            Using SmtpServer As New SmtpClient()
            With SmtpServer
                .Host = _Email.EmailHost
                .Port = _Email.EmailPort
                .EnableSsl = _Email.IsSSL
                .DeliveryMethod = SmtpDeliveryMethod.Network
                ' Default Windows credentials are turned off so the server authenticates with the
                ' user name and password stored in JS_Email.
                .UseDefaultCredentials = False
                .Credentials = New NetworkCredential(_Email.EmailUser, _Email.EmailPass)
            End With

            SmtpServer.Send(myMsg)
            End Using
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        End Try
    End Sub
    
    Sub Send(ByVal _EmailList() As String, ByVal _NameList() As String)

        ' Names pair with addresses by index, so with three addresses and two names the third
        ' message uses its address as the display name; after the loop EmailTo and EmailName still
        ' hold the last pair.
        For i As Integer = 0 To _EmailList.Count - 1

            EmailTo = _EmailList(i)
            If i < _NameList.Count Then
                EmailName = _NameList(i)
            Else
                EmailName = EmailTo
            End If

            Send()

        Next
    End Sub
End Class
