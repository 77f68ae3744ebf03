' Runs CyvotorSVR.Main on a background worker when JS_fIsServer returns True, and otherwise exits
' at once. The application exits when the job completes, or with exit code 1 after tracing an
' error from Main.
Imports System.ComponentModel
Imports Cyvotor.SVR
Imports Cyvotor.Libs
Public Class ServerForm

    Private bgw As BackgroundWorker
    Private _IsRunning As Boolean = False
    Private Sub SVR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cyvotor.Libs.Data.JS_sConnectString("")
        If Cyvotor.Libs.Funs.JS_fIsServer() Then
            bgw = New BackgroundWorker()
            AddHandler bgw.DoWork, AddressOf bgw_DoWork
            AddHandler bgw.RunWorkerCompleted, AddressOf bgw_RunWorkerCompleted
            If _IsRunning = False Then
                bgw.RunWorkerAsync()
            Else : Application.Exit()
            End If
        Else : Application.Exit()
        End If

    End Sub
    Private Sub bgw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Any error raised inside Main jumps to Exit_ instead of escaping the worker.
        On Error GoTo Exit_
        _IsRunning = True : Dim ii As New CyvotorSVR : ii.Main()
        Exit Sub
Exit_:
        System.Diagnostics.Trace.TraceError("Server job failed: " & Err.Number & " " & Err.Description)
        ' A nonzero exit code tells the launching process that the job failed.
        Environment.ExitCode = 1
        Application.Exit()
    End Sub
    Private Sub bgw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        _IsRunning = False
        ' Ends the application once the worker finishes, whether or not it hit an error.
        Application.Exit()
    End Sub
End Class
