' Runs a service that checks the database connection on start, then on a timer starts a background
' pass. Each pass lists databases owning Welvotro-named files, points the shared Data connection
' string at each in turn and runs a DatabaseRunner. _IsRunning, set per tick and cleared when a
' pass ends, stops passes overlapping.
Imports Cyvotor.Libs

Public Class SVR

    Private bgw As System.ComponentModel.BackgroundWorker
    Private _Timer As Threading.Timer
    Private _TimerCallback As Threading.TimerCallback
    Private _IsRunning As Boolean = False

    Protected Overrides Sub OnStart(ByVal args() As String)
        Common.JS_IsSVRMode = True
        Data.JS_sConnectString("")
        ' On a failed test the service stops itself before the timer or worker exists.
        If Not Data.JS_fConnectTest(Common.AP_Code.CNN) Then
            Me.Stop()
            Return
        End If
        bgw = New System.ComponentModel.BackgroundWorker
        AddHandler bgw.DoWork, AddressOf bgw_DoWork
        AddHandler bgw.RunWorkerCompleted, AddressOf bgw_RunWorkerCompleted
        _TimerCallback = New Threading.TimerCallback(AddressOf Timer_Tick)
        ' First tick after 1000 ms, then every 3600000 ms, which is one hour.
        _Timer = New Threading.Timer(_TimerCallback, Nothing, 1000, 3600000)
    End Sub

    Protected Overrides Sub OnStop()
        If _Timer IsNot Nothing Then _Timer.Dispose()
    End Sub

    Private Sub Timer_Tick()
        If _IsRunning Then Return
        _IsRunning = True
        bgw.RunWorkerAsync()
    End Sub

    Private Sub bgw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Me.Exec()
    End Sub

    Private Sub bgw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        _IsRunning = False
    End Sub

    Friend Sub Exec()
        Dim dt As New DataTable
        ' GROUP BY lists each database once even when several of its files match, and files
        ' prefixed Welvotro.SVR are excluded.
        Dim strSQL As String = "SELECT A.[name] FROM sys.databases A INNER JOIN sys.master_files B ON A.database_id=B.database_id WHERE ((B.[Name] LIKE 'Welvotro%') AND (B.[Name] NOT LIKE 'Welvotro.SVR%')) GROUP BY A.[name] ORDER BY A.[name]"
        dt = Data.JS_fReturnDataTable(strSQL, False)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim strCN As String = CStr(dt.Rows(i)(0))
            Data.JS_sConnectString(strCN)
            With New DatabaseRunner
                .Exec()
            End With
        Next
        ' Cleared here too, so the flag resets once every listed database is processed, ahead of
        ' RunWorkerCompleted.
        _IsRunning = False
    End Sub

End Class
