Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
''' <summary>
''' Tính giá BQGQ theo Seri (IVZ04): the weighted average cost of serial-tracked stock over the
''' period, for the current branch or for every branch in turn, then posted as IV_frmInventoryLOT
''' does for lots.
''' </summary>
Public Class IV_frmInventorySeri
    ''' <summary>
    ''' The stored procedures run on this worker so the form stays responsive during a long run.
    ''' LockControl shows a marquee bar meanwhile.
    ''' </summary>
    Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' This is the start time of the current run, used for the duration in the final message.
    ''' </summary>
    Private _Time As Date
    ''' <summary>
    ''' An empty value means no error so far. Run stores the first failure's message here, which
    ''' blocks posting and selects the failure text.
    ''' </summary>
    Private _AlertString As String = ""

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.IsRange = True
        AP_PeriodDate1.Data("")
        CanAdd = True
        Status = 1
    End Sub

    ''' <summary>
    ''' Passing True disables every input and starts the marquee. Passing False restores them,
    ''' reports success or failure, and writes the audit log either way.
    ''' </summary>
    Private Sub LockControl(ByVal _IsLock As Boolean)
        CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_PeriodDate1.Enabled = Not _IsLock
        JS_Option21.Enabled = Not _IsLock
        JS_iData1.Enabled = Not _IsLock
        If _IsLock Then
            _Time = Now
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
            ProgressBarX1.Text = "Đang thực hiện . . ."
        Else
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
            If _AlertString.Equals("") Then
                ' DateDiff in minutes counts whole minutes from _Time. For example, a run of 90
                ' seconds reports 1.
                ProgressBarX1.Text = "Đã tính đơn giá BQGQ theo Seri thành công. Thời gian thực hiện: " & DateDiff(DateInterval.Minute, _Time, Now).ToString & " phút"
            Else
                ProgressBarX1.Text = "Đã tính đơn giá BQGQ theo Seri gặp lỗi"
            End If
            Subs.JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1 & " - " & AP_PeriodDate1.PeriodID2, 0)
        End If
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' If the period fails BefGet, nothing is locked or started.
        If Not AP_PeriodDate1.BefGet Then Exit Sub
        ' Clearing the error first keeps an earlier run's failure from blocking this run's
        ' posting.
        _AlertString = ""
        ' The action bar is locked before the worker starts, so a second click cannot start
        ' another run while this one is busy.
        LockControl(True)
        backgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        ' Option 1 makes one call covering branches from "%" to the current branch. Otherwise each
        ' branch in AP_tblBranchList is run alone, passing it as both bounds, and the loop stops
        ' at the first failure.
        If JS_Option21.Value = 1 Then
            Run("%", JS_BranchID)
        Else
            Dim dt As DataTable = Data.JS_fReturnDataTable("SELECT BranchID FROM AP_tblBranchList ORDER BY BranchID", False)
            For Each dr As DataRow In dt.Rows
                If Not Run(CStr(dr(0)), CStr(dr(0))) Then Exit For
            Next
        End If
        ' Posting runs only if every branch succeeded. A failure in posting itself also sets
        ' _AlertString, so the failure message appears.
        If _AlertString.Equals("") Then Run("IV_spInventoryAVG_Post", {"@Date1", "@Date2", "@iPost"}, {AP_PeriodDate1.Date1, AP_PeriodDate1.Date2, 1})
    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        ' RunWorkerCompleted is raised on the thread that owns the form, so the controls can be
        ' unlocked here.
        LockControl(False)
    End Sub

    Private Function Run(ByVal _BranchID1 As String, ByVal _BranchID2 As String) As Boolean
        ' This is the branch-range overload. Both dates, the iData choice and JS_OutputName go to
        ' IV_spInventorySeri_Save.
        Return Run("IV_spInventorySeri_Save", {"@Date1", "@Date2", "@BranchID1", "@BranchID2", "@iData", "@OutputName"},
                   {AP_PeriodDate1.Date1, AP_PeriodDate1.Date2, _BranchID1, _BranchID2, JS_iData1.Value, JS_OutputName})
    End Function

    ''' <summary>
    ''' Each call opens its own connection. Parameters are paired with values by position, so _Value
    ''' needs at least as many items as _Para.
    ''' </summary>
    Private Function Run(ByVal _Proc As String, ByVal _Para As String(), ByVal _Value As Object()) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                ' CommandTimeout 0 lets the procedure run with no time limit.
                .Connection = cnn : .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .CommandText = _Proc
                For i As Integer = 0 To _Para.Length - 1
                    .Parameters.AddWithValue(_Para(i), _Value(i))
                Next
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            ' On any exception, the message is kept for LockControl and DoWork, shown, and False
            ' is returned so the branch loop stops.
            _AlertString = ex.Message
            Subs.JS_sShowAlert(_AlertString, "Thông báo")
            Return False
        Finally
            ' The connection and command are released whether the call succeeded or failed.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function
End Class
