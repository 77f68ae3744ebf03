Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

''' <summary>
''' Closing entries (GCE): runs the closing of the periods PeriodID1..PeriodID2 (GJ_spClosingEntry_Calc).
''' </summary>
Public Class GJ_frmClosingEntry
    ''' <summary>
    ''' Runs the closing procedure on a background thread so the form stays responsive. WithEvents
    ''' ties it to the DoWork and RunWorkerCompleted handlers below.
    ''' </summary>
    Private WithEvents bwk As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Copies of the chosen periods, taken before the worker starts. DoWork reads these copies
    ''' instead of the period control.
    ''' </summary>
    Private _PeriodID1 As String
    Private _PeriodID2 As String
    ''' <summary>
    ''' Set by DoWork and read after completion. It decides whether the run is logged and which
    ''' message LockControl shows.
    ''' </summary>
    Private _Return As Boolean = False

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim APSetup As New JS_APSetup
        AP_Period1.Data("")
        ' Both ends default to the setup's current period, so an unchanged run covers that single
        ' period.
        AP_Period1.PeriodID1 = APSetup.PeriodID
        AP_Period1.PeriodID2 = APSetup.PeriodID
        CanAdd = True
        Status = 1
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _PeriodID1 = AP_Period1.PeriodID1
        _PeriodID2 = AP_Period1.PeriodID2
        LockControl(True)
        ' Lets the locked controls and the running message paint before the work starts.
        Application.DoEvents()
        bwk.RunWorkerAsync()
    End Sub

    Private Sub bwk_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwk.DoWork
        _Return = Data.JS_fExecuteNonQuery("GJ_spClosingEntry_Calc", New String() {"@PeriodID1", "@PeriodID2", "@CreatorID"}, New Object() {_PeriodID1, _PeriodID2, JS_UserID}, True)
    End Sub

    Private Sub bwk_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwk.RunWorkerCompleted
        LockControl(False)
        ' Only a successful run is logged, with the period range as its text.
        If _Return Then JS_sAuditLog(MenuID, "Exec", _PeriodID1 & " - " & _PeriodID2, 0)
    End Sub

    Private Sub LockControl(ByVal _IsLock As Boolean)
        CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_Period1.Enabled = Not _IsLock
        If _IsLock Then
            JS_ActionBar1.Msg("Đang thực hiện . . .")
        ElseIf _Return Then
            JS_ActionBar1.Msg("Đã thực hiện xong")
        Else
            JS_ActionBar1.Msg("")
        End If
    End Sub
End Class
