' Runs a lot-based inventory unit cost calculation on a background thread and reports the result
' on the form. The action bar's Add click validates input with BefExec, locks the controls and
' starts backgroundWorker1, whose DoWork runs Calc. Calc calls the IV_spInventoryLOT_Save pass
' nudCount times, then optionally one IV_spInventoryLOT_Clean call per branch (each numbered by
' AutoID), and finally IV_spInventoryAVG_Post. _AlertString is shared by all steps: BefExec clears
' it, any failing step sets it, and LockControl(False) reads it to choose the success or failure
' text.
Imports Cyvotor.Libs

Public Class IV_frmInventoryLOT
    Inherits JS_Form
    Private _AP As New JS_APSetup

    Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Start time of the current run, set when the controls are locked and used for the
    ''' elapsed-minutes message.
    ''' </summary>
    Private _Time As Date
    ''' <summary>
    ''' Empty means no step has failed in the current run; each catch block and RunWorkerCompleted
    ''' overwrite it with the error message.
    ''' </summary>
    Dim _AlertString As String = ""

#Region "Me - Load"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A date range is the default; under JS_IsWelvoTro both dates become editable and the
        ' range mode is turned off.
        AP_PeriodDate1.IsRange = True
        If JS_IsWelvoTro Then
            AP_PeriodDate1.Date1Enabled = True
            AP_PeriodDate1.Date2Enabled = True
            AP_PeriodDate1.IsRange = False
        End If

        AP_PeriodDate1.Data("")
        ' Fills the offset account list with accounts whose ID starts with 6; RunClean sends the
        ' selected text as @OffAcctID.
        ComboCF.JS_sCFAccountList(cmbOffAcctID, "(AccountID LIKE '6%')", True, True)

        ' With iBranch = 1 the first option is disabled and option 2 is forced, so Run and
        ' RunClean loop over every branch.
        If _AP.iBranch = 1 Then
            JS_Option21.Enable1 = False
            JS_Option21.Value = 2
        End If
        ' Shrinks the form by the hidden control's height so no empty gap remains.
        If Not JS_iData1.Visible Then Me.Height -= JS_iData1.Height

        CanAdd = True
        Status = 1
        If JS_IsWelvoTro Then
            AP_PeriodDate1.Date1Enabled = True
            AP_PeriodDate1.Date2Enabled = True
            AP_PeriodDate1.IsRange = False
        End If
    End Sub
#End Region

#Region "LockControl"
    Private Sub LockControl(ByVal _IsLock As Boolean)
        Me.CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_PeriodDate1.Enabled = Not _IsLock

        JS_Option21.Enabled = Not _IsLock
        JS_GroupBox1.Enabled = Not _IsLock
        JS_iData1.Enabled = Not _IsLock

        If _IsLock = True Then
            _Time = Now
            ' Marquee mode shows activity without progress, because the stored procedures report
            ' no progress.
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
            ProgressBarX1.Text = "Đang thực hiện . . ."
        Else
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
            If _AlertString.Equals("") Then
                ' DateDiff by minute truncates, so a 119-second run reports 1 minute.
                ProgressBarX1.Text = "Đã tính đơn giá BQGQ theo Lô thành công. Thời gian thực hiện: " & DateDiff(DateInterval.Minute, _Time, Now).ToString & " phút"
            Else
                ProgressBarX1.Text = "Đã tính đơn giá BQGQ theo Lô  gặp lỗi"
            End If
            ' The audit entry is written on every unlock, whether the run succeeded or failed.
            JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1 & " - " & AP_PeriodDate1.PeriodID2 & " - " & nudCount.Value.ToString, 0)
            AP_PeriodDate1.Focus()
        End If
    End Sub
#End Region

#Region "JS_ActionBar1"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' If validation fails, nothing is locked and no work starts.
        If Not BefExec() Then Exit Sub
        LockControl(True)
        ' Lets the locked state and marquee paint before the worker begins.
        Application.DoEvents()

        backgroundWorker1.RunWorkerAsync()
    End Sub
#End Region

#Region "backgroundWorker1"
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
       Handles backgroundWorker1.DoWork
        ' Calc reads the form's controls from the worker thread. LockControl(True) has already
        ' disabled them, so their values cannot change during the run. Its alerts are shown by
        ' the main form's thread (JS_sShowAlert).
        Calc()
    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
      Handles backgroundWorker1.RunWorkerCompleted
        ' e.Error is set only when an exception escapes Calc, such as one thrown while loading the
        ' branch list, because each stored procedure call catches its own errors.
        If e.Error IsNot Nothing Then
            _AlertString = e.Error.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        End If
        LockControl(False)
    End Sub
#End Region

#Region "BefExec"
    Private Function BefExec() As Boolean
        ' Both checks run, so every invalid field gets flagged, not only the first.
        BefExec = True
        If AP_PeriodDate1.BefGet = False Then BefExec = False

        If chkIsEmpty.Checked Then
            If JS_fErrorPro(cmbOffAcctID, 2, "") Then BefExec = False
        End If

        ' Clearing here makes each run start in the success state.
        _AlertString = ""
    End Function
#End Region

#Region "Calc"
    Private Sub Calc()
        ' For example, a count of 3 repeats the whole save pass three times; a count of 0 skips
        ' it, but the clean and post steps still run.
        For i As Integer = 1 To Convert.ToInt32(nudCount.Value)
            Run()
        Next
        ' The clean step runs only when requested; posting always runs, even after an earlier
        ' failure.
        If chkIsEmpty.Checked Then RunClean()
        RunPost()
    End Sub
#End Region

#Region "Run"
    Private Sub Run()
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = JS_iData1.Value
            .IsChecked = chkIsDelEmpty.Checked
        End With

        ' Option 1 makes one call with "%" as the first branch and the current branch as the
        ' second. Otherwise there is one call per branch in ascending ID order, passing that
        ' branch for both parameters.
        If JS_Option21.Value = 1 Then
            _FR.BranchID = "%"
            _FR.EntryID = JS_BranchID
            ' A failure stops only this pass; Calc still continues with the next pass, the clean
            ' step and posting.
            If Not Run(_FR) Then Exit Sub
        Else
            Dim dt As New DataTable
            Dim strSelect As String = "SELECT BranchID FROM AP_tblBranchList ORDER BY BranchID"
            dt = JS_fReturnDataTable(strSelect, False)
            For i As Integer = 0 To dt.Rows.Count - 1
                _FR.BranchID = CType(dt.Rows(i)(0), String)
                _FR.EntryID = _FR.BranchID
                If Not Run(_FR) Then Exit Sub
            Next
        End If
    End Sub

    Private Function Run(ByVal _FR As JS_MenuRun) As Boolean
        Run = False
        Dim _CommandSQL As New SqlClient.SqlCommand
        Dim _Connection As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            _Connection.Open()
            With _CommandSQL
                .Connection = _Connection
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryLOT_Save"
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@BranchID1", _FR.BranchID)
                .Parameters.AddWithValue("@BranchID2", _FR.EntryID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@IsDelEmpty", _FR.IsChecked)
                .Parameters.AddWithValue("@IsAcct", chkIsAcct.Checked)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Run = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            _CommandSQL.Dispose()
        End Try
    End Function
#End Region

#Region "RunClean"
    Private Sub RunClean()
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .EntryID = cmbOffAcctID.Text

            ' Falls back to 1 when the control is hidden, whereas Run passes the control's value
            ' unconditionally.
            .iData = IIf(JS_iData1.Visible, JS_iData1.Value, 1)
            ' IsChecked is reused here to tell the procedure whether the run is per branch (True
            ' when option 2 is selected).
            .IsChecked = IIf(JS_Option21.Value = 1, False, True)
            .IsViewInfo = chkIsAcct.Checked

        End With

        ' Unlike Run, option 1 cleans only the current branch rather than passing "%".
        If JS_Option21.Value = 1 Then
            _FR.BranchID = JS_BranchID
            If Not RunClean(_FR) Then Exit Sub
        Else
            Dim dt As New DataTable
            Dim strSelect As String = "SELECT BranchID FROM AP_tblBranchList ORDER BY BranchID"
            dt = JS_fReturnDataTable(strSelect, False)
            For i As Integer = 0 To dt.Rows.Count - 1
                _FR.BranchID = CType(dt.Rows(i)(0), String)
                ' Stops at the first branch whose document number or procedure call fails; later
                ' branches are not cleaned.
                If Not RunClean(_FR) Then Exit Sub
            Next
        End If
    End Sub

    Private Function RunClean(ByVal _FR As JS_MenuRun) As Boolean
        ' A new row ID is generated for each call, before the document number is requested.
        Dim _MRowID As String = JS_NewID()

        Dim _DocumentID As String = AutoID(_FR)
        ' Without a document number, no database call is made and the failure is reported through
        ' _AlertString.
        If _DocumentID.Equals("") Then
            _AlertString = "Không tạo được số chứng từ"
            JS_sShowAlert(_AlertString, "Thông báo")
            Return False
        End If

        RunClean = False
        Dim _CommandSQL As New SqlClient.SqlCommand
        Dim _Connection As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            _Connection.Open()

            With _CommandSQL
                .Connection = _Connection
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryLOT_Clean"
                .Parameters.AddWithValue("@MRowID", _MRowID)
                .Parameters.AddWithValue("@DocumentID", _DocumentID)
                ' The clean document is dated at the end of the period.
                .Parameters.AddWithValue("@Date", _FR.Date2)
                .Parameters.AddWithValue("@MemoVN", "Phiếu vét kho")
                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                .Parameters.AddWithValue("@OffAcctID", _FR.EntryID)

                .Parameters.AddWithValue("@BranchID", _FR.BranchID)
                .Parameters.AddWithValue("@IsBranch", _FR.IsChecked)
                .Parameters.AddWithValue("@IsAcct", _FR.IsViewInfo)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            RunClean = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            _CommandSQL.Dispose()

        End Try
    End Function
#End Region

#Region "AutoID"
    ''' <summary>
    ''' Requests a new "IE" document number for the branch, iData and period end date; it returns an
    ''' empty string when CreateID fails.
    ''' </summary>
    Private Function AutoID(ByVal _FR As JS_MenuRun) As String
        Dim _Rtn As String = ""

        Dim clsAutoID As New JS_Automatic
        With clsAutoID
            .BranchID = _FR.BranchID
            .iData = _FR.iData
            .TransID = "IE"
            .ObjectID = ""
            .TransDate = _FR.Date2
            If .CreateID() Then _Rtn = .DocumentID
        End With
        Return _Rtn
    End Function
#End Region

#Region "RunPost"
    ''' <summary>
    ''' Posting is period-wide, with no branch parameter; the Boolean result is ignored, so failure
    ''' shows only through _AlertString.
    ''' </summary>
    Private Sub RunPost()
        Dim _FR As New JS_MenuRun

        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = IIf(JS_iData1.Visible, JS_iData1.Value, 1)
        End With

        RunPost(_FR)
    End Sub

    Private Function RunPost(ByVal _FR As JS_MenuRun) As Boolean
        RunPost = False
        Dim _CommandSQL As New SqlClient.SqlCommand
        Dim _Connection As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            _Connection.Open()
            With _CommandSQL
                .Connection = _Connection
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryAVG_Post"
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iPost", 1)
                .ExecuteNonQuery()
            End With
            RunPost = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            _CommandSQL.Dispose()
        End Try

    End Function
#End Region

End Class
