' Recalculates balances over a chosen period range by running a stored procedure on a background
' worker. On load, the period picker is filled from JS_APSetup's periods. Pressing Add locks the
' form and starts the worker. The worker calls Calc, then Run(), which builds a JS_MenuRun from
' the picker, then Run(_FR), which executes the procedure. When the worker completes, the form is
' unlocked and the shared _IsOk flag chooses the result message.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class GJ_frmReBal
    Private WithEvents bwk As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Written by Calc on the worker thread and read by LockControl(False) after completion.
    ''' </summary>
    Private _IsOk As Boolean

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim APSetup As New JS_APSetup

        AP_Period1.Data("")
        AP_Period1.PeriodID1 = APSetup.PeriodID0
        AP_Period1.PeriodID2 = APSetup.PeriodID2

        Me.CanAdd = True
        Me.Status = 1
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Locking first stops a second run or closing the form mid-run; DoEvents lets the
        ' "running" message paint before the worker starts.
        LockControl(True)
        Application.DoEvents()

        bwk.RunWorkerAsync()
    End Sub

    Private Sub bwk_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwk.DoWork
        Calc()
    End Sub

    Private Sub bwk_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwk.RunWorkerCompleted
        LockControl(False)
    End Sub

    Private Sub LockControl(ByVal _IsLock As Boolean)
        Me.CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_Period1.Enabled = Not _IsLock
        JS_Panel1.Enabled = Not _IsLock

        If _IsLock Then
            JS_ActionBar1.Msg("Đang thực hiện . . .")
        ElseIf _IsOk Then
            JS_ActionBar1.Msg("Đã tính lại số dư thành công")
        Else
            JS_ActionBar1.Msg("Tính lại số dư không thành công")
        End If
    End Sub
    
    Private Sub Calc()

        _IsOk = False
        ' Any error escaping Run jumps to L0, leaving _IsOk False so the failure message shows.
        On Error GoTo L0

        _IsOk = Run()

        ' bwk_RunWorkerCompleted unlocks the form on the UI thread.
        L0:
    End Sub

    Private Function Run() As Boolean

        Dim _ME0 As New JS_MenuRun

        With _ME0
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
        End With

        ' With chkIV unchecked no procedure runs and Run returns its default False.
        If chkIV.Checked Then
            _ME0.EntryID = "IV_spViewBalance_Calc2"
            Run = Run(_ME0)
        End If
        
    End Function

    Private Function Run(ByVal _FR As JS_MenuRun) As Boolean
        Run = False

        Dim ConnStr As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim Comm As New SqlClient.SqlCommand

        Try
            ConnStr.Open()
            With Comm
                .Connection = ConnStr
                ' Zero means no timeout, so a long recalculation is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = _FR.EntryID
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)

                .ExecuteNonQuery()
            End With

            Run = True
        Catch ex As Exception
            ' The error is shown and swallowed, so Run returns False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ConnStr.Close()
            ConnStr.Dispose()
            Comm.Dispose()
        End Try
    End Function
    
End Class
