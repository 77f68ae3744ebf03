' Runs an invoice-payment report: the print button locks the form and starts a background worker.
' The worker collects the report settings into _FR on the UI thread, saves the selected branches
' under the session ID, and runs the TX_rptInvoicePayment stored procedure. When the worker
' completes, the form unlocks and, only if _Return is True, hands _FR to the report runner. _FR
' and _Return are shared between the worker thread and the completion handler, so they must be set
' before RunWorkerCompleted reads them.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.FR
Public Class TX_rptInvoicePayment
    Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker
    Private _FR As New JS_MenuRun
    ''' <summary>
    ''' Set to True only when the branch save and the stored procedure both succeed; it is reset at
    ''' the start of each run.
    ''' </summary>
    Private _Return As Boolean = False
    ''' <summary>
    ''' Holds the start time taken when the controls are locked, so the elapsed time can be shown
    ''' when they unlock.
    ''' </summary>
    Private _Time As Date
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        JS_iData1.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Locking first disables the print button, which keeps a second click from calling
        ' RunWorkerAsync on a worker that is still busy.
        LockControl(True)
        Application.DoEvents()
        backgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Returns False if opening the connection or running the procedure throws; the error is shown
    ''' here rather than rethrown.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim blnReturn As Boolean = False
        Dim SQLCommand As New SqlCommand
        Dim SQLConnect As New SqlConnection(AP_Code.CNN)
        Try
            SQLConnect.Open()
            With SQLCommand
                .Connection = SQLConnect
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TX_rptInvoicePayment"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            blnReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLCommand.Dispose()
        End Try
        Return blnReturn
    End Function

    Private Sub Run()
        ' The controls can only be read on the UI thread, so the worker marshals the parameter
        ' gathering through Invoke.
        Me.Invoke(New MethodInvoker(Sub()
        With _FR
            .ReportID = MenuID
            .ModuleID = "TX"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            .iData = CByte(JS_iData1.Value)

            ' The report reads the same table name that is derived from the @OutputName value
            ' passed to the procedure.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_TX_tmpInvoicePayment]"
        End With
                                    End Sub))

        _Return = False
        ' If the branch list is not saved, the method exits with _Return still False, so no report
        ' opens.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub ' Lưu danh sách chi nhánh xữ lý
        If RunSP(_FR) = True Then _Return = True
    End Sub

    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Run()
    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        LockControl(False)
        ' e.Error is set only by exceptions that escape Run, because RunSP catches its own.
        If e.Error IsNot Nothing Then
            JS_sErrShow(e.Error.Message, "Thông báo lỗi ...")
            Exit Sub
        End If
        If _Return = True Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Sub LockControl(ByVal _IsLock As Boolean)
        CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_PeriodDate1.Enabled = Not _IsLock
        AP_BranchSelect1.Enabled = Not _IsLock
        JS_iData1.Enabled = Not _IsLock
        If _IsLock = True Then
            _Time = Now
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
            ProgressBarX1.Text = "Đang thực hiện . . ."
        Else
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
            ' DateDiff with minutes counts minute boundaries crossed, so a run from 10:59:50 to
            ' 11:00:10 shows 1.
            ProgressBarX1.Text = "Đã tính toán dữ liệu xong. Thời gian thực hiện: " & DateDiff(DateInterval.Minute, _Time, Now).ToString & " phút"
            AP_PeriodDate1.Focus()
        End If
    End Sub
End Class
