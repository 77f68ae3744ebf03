''' <summary>
''' One pass of the server jobs, run by the scheduler window (Cyvotor.SCH) on the database server for
''' the database it is connected to.
''' </summary>
Public Class CyvotorSVR
    Public Sub Main()
        Dim _Runner As New DatabaseRunner
        _Runner.Exec()
    End Sub
End Class
