''' <summary>
''' One pass of the server jobs, run by the scheduler window (Cyvotor.SCH) on the database server: the
''' same pass the service makes each hour, over every Welvotro database of the server.
''' </summary>
Public Class CyvotorSVR
    Public Sub Main()
        Dim _Service As New SVR
        _Service.Exec()
    End Sub
End Class
