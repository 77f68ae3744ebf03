''' <summary>
''' Runs the scheduled jobs of the database the connection points at: JS_SVRN lists the jobs that are
''' due, JS_SVRD runs their steps.
''' </summary>
Public Class DatabaseRunner
    Public Sub Exec()
        Dim _Jobs As New JS_SVRN
        _Jobs.Exec()
    End Sub
End Class
