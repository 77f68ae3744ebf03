' Drives an inventory average-cost job from a form by calling stored procedures. The Add action
' first validates the period and the offset-account grid, saves that grid, locks the controls and
' hands Calc to a background worker. Calc runs IV_spInventoryAVG_Save for as many passes as
' nudCount asks, then an optional clean step, then an optional scale document, and it always ends
' with the post procedure. Each step runs either once for all branches or once per row of
' AP_tblBranchList, chosen by JS_Option21. Any failing step stores its message in _AlertString,
' and LockControl(False) reads that when the worker completes to pick the progress-bar text.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.ID
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Menu
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Public Class IV_frmInventoryAVG
    ''' <summary>
    ''' Setup rows (InvAcctID, OffAcctID) loaded by Grid and bound to dgvList; GridSave writes this
    ''' same table back, so it must be filled before Add is clicked.
    ''' </summary>
    Dim _dt As New DataTable
    Dim _AP As New JS_APSetup
    ''' <summary>
    ''' Runs Calc off the UI thread; RunWorkerCompleted unlocks the form.
    ''' </summary>
    Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker()
    ''' <summary>
    ''' Start time set when the controls are locked, used for the elapsed minutes shown when they
    ''' unlock.
    ''' </summary>
    Dim _Time As DateTime
    ''' <summary>
    ''' Last error message from any step; empty means the run succeeded. BefExec resets it before
    ''' each run.
    ''' </summary>
    Dim _AlertString As String = ""
#Region "Form"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Range mode is the default; the JS_IsWelvoTro flag turns it off and makes both dates
        ' editable instead.
        AP_PeriodDate1.IsRange = True
        If Libs.Common.JS_IsWelvoTro Then
            AP_PeriodDate1.Date1Enabled = True
            AP_PeriodDate1.Date2Enabled = True
            AP_PeriodDate1.IsRange = False
        End If
        AP_PeriodDate1.Data("")
        ' When iBranch is 1 the first choice of JS_Option21 is disabled and value 2 forced, so
        ' every step loops over the branch list instead of one combined run.
        If _AP.iBranch = 1 Then
            JS_Option21.Enable1 = False
            JS_Option21.Value = 2
        End If

        If Not JS_iData1.Visible Then
            ' The form shrinks by the hidden control's height; the steps then fall back to an
            ' iData of 1 wherever they check JS_iData1.Visible.
            Me.Height = Me.Height - JS_iData1.Height
        End If
        CanAdd = True
        Status = 1
        If Libs.Common.JS_IsWelvoTro Then
            AP_PeriodDate1.Date1Enabled = True
            AP_PeriodDate1.Date2Enabled = True
            AP_PeriodDate1.IsRange = False
        End If
        ' A count of 0 is allowed and skips the save passes entirely, leaving only scale and post.
        nudCount.Minimum = 0
        JS_Option31.Value = 3
        Grid()
    End Sub
    Private Sub LockControl(ByVal _IsLock As Boolean)
        ' One flag drives every control's enabled state, so the user cannot start a second run or
        ' close the form while the worker is busy.
        Me.CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_PeriodDate1.Enabled = Not _IsLock
        JS_Option21.Enabled = Not _IsLock
        sptOption.Enabled = Not _IsLock
        JS_Option31.Enabled = Not _IsLock
        JS_iData1.Enabled = Not _IsLock
        If _IsLock Then
            _Time = Now
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
            ProgressBarX1.Text = "Đang thực hiện . . ."
        Else
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
            ' Any step that stored a message, including a failed document number in RunScale,
            ' switches the text to the error message.
            If _AlertString.Equals("") Then
                ProgressBarX1.Text = "Đã tính đơn giá BQGQ thành công. Thời gian thực hiện: " & DateDiff(DateInterval.Minute, _Time, Now) & " phút"
            Else
                ProgressBarX1.Text = "Đã tính đơn giá BQGQ gặp lỗi"
            End If

            ' The audit entry is written on both success and failure, recording the two period IDs
            ' and the pass count.
            JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1 & " - " & AP_PeriodDate1.PeriodID2 & " - " & nudCount.Value.ToString(), 0)
            AP_PeriodDate1.Focus()
        End If

    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The checks run in this order and stop at the first failure: period, required offset
        ' accounts, then saving the grid, so nothing is calculated with unsaved setup.
        If Not BefExec() Then Exit Sub
        If Not RequiredCell() Then Exit Sub
        If Not GridSave() Then Exit Sub
        LockControl(True)
        ' Lets the locked state and marquee paint before the worker starts.
        System.Windows.Forms.Application.DoEvents()
        backgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub chkIsII_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsII.Click
        ' chk154 follows chkIsII and can only be ticked while chkIsII is; together they give Run's
        ' iOption of 0, 1 or 2.
        If Not chkIsII.Checked Then
            chk154.Checked = False
            chk154.Enabled = False
        Else
            chk154.Checked = True
            chk154.Enabled = True
        End If
    End Sub
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Calc()
    End Sub
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        ' Only exceptions escaping Calc reach here; the step functions catch their own errors and
        ' only set _AlertString.
        If e.Error IsNot Nothing Then
            _AlertString = e.Error.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        End If
        LockControl(False)
    End Sub
#End Region

#Region "Sub"
    Private Function BefExec() As Boolean
        Dim _Flag As Boolean = True
        If Not AP_PeriodDate1.BefGet() Then
            _Flag = False
        End If
        ' Cleared here so a previous run's error does not mark this run as failed.
        _AlertString = ""
        Return _Flag
    End Function
    Private Sub Calc()
        ' Example: nudCount = 3 calls Run three times; the clean step runs only when at least one
        ' pass ran.
        If nudCount.Value <> 0 Then
            For i As Integer = 1 To Convert.ToInt32(nudCount.Value)
                Run()
            Next
            If chkIsClear.Checked Then
                RunClear()
            End If
        End If
        ' Scaling runs when either the scale or the clean box is ticked; RunScale tells the
        ' procedure which case applies through IsThrilldown.
        If chkIsScale.Checked Then
            RunScale()
        ElseIf chkIsClear.Checked Then
            RunScale()
        End If
        ' Posting runs whatever the earlier steps returned.
        RunPost()
    End Sub

#Region "Run"
    Private Sub Run()
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = JS_iData1.Value
            .IsChecked = chkIsDelEmpty.Checked
            .Year1 = JS_Option31.Value
            ' Both boxes ticked gives 2, only chkIsII gives 1, neither gives 0.
            .iOption = IIf(chkIsII.Checked, IIf(chk154.Checked, 2, 1), 0)
        End With
        ' Value 1 is a single run with "%" as branch and the current branch as entry branch; any
        ' other value runs once per branch, with the branch as both.
        If JS_Option21.Value = 1 Then
            _FR.BranchID = "%"
            _FR.EntryID = Libs.Common.JS_BranchID
            If Not Run(_FR) Then Exit Sub
        Else
            Dim _dt As New DataTable
            Dim _sSQL = "SELECT BranchID " & _
                        "FROM AP_tblBranchList " & _
                        "ORDER BY BranchID"
            _dt = JS_fReturnDataTable(_sSQL, False)
            For i As Integer = 0 To _dt.Rows.Count - 1
                _FR.BranchID = _dt.Rows(i)(0)
                _FR.EntryID = _FR.BranchID

                ' A failure stops the remaining branches of this pass only; Calc still starts the
                ' next pass.
                If Not Run(_FR) Then Exit Sub
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the procedure completed; errors are shown, stored in _AlertString and
    ''' reported as False.
    ''' </summary>
    Private Function Run(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Flag As Boolean = False
        Dim _Cmd As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Try
            _CNN.Open()
            With _Cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryAVG_Save"
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@BranchID1", _FR.BranchID)
                .Parameters.AddWithValue("@BranchID2", _FR.EntryID)
                ' @iDelEmpty receives Year1, which is JS_Option31's value, while @IsDelEmpty
                ' receives the chkIsDelEmpty state held in IsChecked.
                .Parameters.AddWithValue("@iDelEmpty", _FR.Year1)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iData", _FR.iData)

                .Parameters.AddWithValue("@IsDelEmpty", _FR.IsChecked)
                .Parameters.AddWithValue("@IsAcct", chkIsAcct.Checked)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Flag = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        Finally
            ' The connection and command are released on both paths, so each branch opens its own
            ' connection.
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
        End Try
        Return _Flag
    End Function
    Private Sub RunClear()
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' Hidden iData control falls back to 1.
            .iData = IIf(JS_iData1.Visible, JS_iData1.Value, 1)
        End With
        If JS_Option21.Value = 1 Then
            ' Combined mode sends "%" as the branch, unlike RunScale, which sends the current
            ' branch.
            _FR.BranchID = "%"
            If Not RunClear(_FR) Then Exit Sub
        Else
            Dim _dt As New DataTable
            Dim _sSQL = "SELECT BranchID " & _
                        "FROM AP_tblBranchList " & _
                        "ORDER BY BranchID"
            _dt = JS_fReturnDataTable(_sSQL, False)
            For i As Integer = 0 To _dt.Rows.Count - 1
                _FR.BranchID = _dt.Rows(i)(0)
                If Not RunClear(_FR) Then Exit Sub
            Next
        End If
    End Sub
    Private Function RunClear(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Flag As Boolean = False
        Dim _Cmd As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Try
            _CNN.Open()
            With _Cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryAVG_Clean"
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@BranchID", _FR.BranchID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .ExecuteNonQuery()
            End With
            _Flag = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
        End Try
        Return _Flag
    End Function
    Private Sub RunScale()
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iOption = JS_Option31.Value
            .iData = IIf(JS_iData1.Visible, JS_iData1.Value, 1)
            ' IsChecked is True in per-branch mode and goes to the procedure as @IsBranch.
            .IsChecked = IIf(JS_Option21.Value = 1, False, True)
            .IsViewInfo = chkIsAcct.Checked
            ' True only when clean is ticked without scale, sent as @IsClearOnly; with both ticked
            ' it is False.
            .IsThrilldown = IIf(chkIsClear.Checked And Not chkIsScale.Checked, True, False)
        End With
        If JS_Option21.Value = 1 Then
            _FR.BranchID = Common.JS_BranchID
            If Not RunScale(_FR) Then Exit Sub
        Else
            Dim _dt As New DataTable
            Dim _sSQL = "SELECT BranchID " & _
                        "FROM AP_tblBranchList " & _
                        "ORDER BY BranchID"
            _dt = JS_fReturnDataTable(_sSQL, False)
            For i As Integer = 0 To _dt.Rows.Count - 1
                _FR.BranchID = _dt.Rows(i)(0)
                If Not RunScale(_FR) Then Exit Sub
            Next
        End If
    End Sub
    Private Function RunScale(ByVal _FR As JS_MenuRun) As Boolean
        ' A new row ID and a new document number are made for every branch, so per-branch mode
        ' creates one document per branch.
        Dim _MRowID As String = JS_NewID()
        Dim _DocumentID As String = AutoID(_FR)
        ' No document number means no procedure call; the message is stored but not shown, and the
        ' progress bar reports the error.
        If _DocumentID.Equals("") Then
            _AlertString = "Không tạo được số chứng từ cho chi nhánh " & _FR.BranchID
            Return False
        End If
        Dim _Flag As Boolean = False
        Dim _Cmd As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Try
            _CNN.Open()
            With _Cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryAVG_Scale"
                .Parameters.AddWithValue("@MRowID", _MRowID)
                .Parameters.AddWithValue("@DocumentID", _DocumentID)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@MemoVN", "Phiếu cân/vét kho")

                .Parameters.AddWithValue("@OrglID", _AP.BaseID)

                .Parameters.AddWithValue("@BranchID", _FR.BranchID)
                .Parameters.AddWithValue("@IsBranch", _FR.IsChecked)
                .Parameters.AddWithValue("@IsAcct", _FR.IsViewInfo)
                .Parameters.AddWithValue("@IsClearOnly", _FR.IsThrilldown)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            _Flag = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
        End Try
        Return _Flag
    End Function
    ''' <summary>
    ''' Asks JS_Automatic for the next "IE" document number for the branch and data set, dated on
    ''' the period's end date; returns an empty string when CreateID fails.
    ''' </summary>
    Private Function AutoID(ByVal _FR As JS_MenuRun) As String
        Dim _AutoID As String = ""
        Dim _JS_Automatic As New JS_Automatic()
        With _JS_Automatic
            .BranchID = _FR.BranchID
            .iData = _FR.iData
            .TransID = "IE"
            .ObjectID = ""
            .TransDate = _FR.Date2
            If .CreateID() Then
                _AutoID = .DocumentID
            End If
        End With
        Return _AutoID
    End Function

    Private Sub RunPost()
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' Only the period dates reach the post procedure, with @iPost fixed at 1.
            .iData = IIf(JS_iData1.Visible, JS_iData1.Value, 1)
        End With
        RunPost(_FR)
    End Sub
    Private Function RunPost(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Flag As Boolean = False
        Dim _Cmd As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Try
            _CNN.Open()
            With _Cmd
                .Connection = _CNN
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spInventoryAVG_Post"
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iPost", 1)
                .ExecuteNonQuery()
            End With
            _Flag = True
        Catch ex As Exception
            _AlertString = ex.Message
            JS_sShowAlert(_AlertString, "Thông báo")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
        End Try
        Return _Flag
    End Function
#End Region
#End Region

#Region "Grid"
    Private Sub Grid()
        ' Tab 1 is selected while the OffAcctID column is set up and tab 0 is restored afterwards.
        sptOption.SelectedTabIndex = 1
        Dim _GridCol As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = False
        End With

        With dgvList
            Dim _Col As JS_GridColComboEx
            _Col = CType(.Columns("OffAcctID"), JS_GridColComboEx)
            ' The offset-account choices are limited to accounts whose ID starts with 6.
            JS_sCFAccountList(_Col, "(AccountID LIKE '6%')", True, True)
            sptOption.SelectedTabIndex = 0
        End With
        ' The setup rows come from IV_spInventoryAVGSetup_Load and replace _dt, which GridSave
        ' later reads.
        _dt = JS_fReturnDataTable("IV_spInventoryAVGSetup_Load", True)
        dgvList.DataSource = _dt
    End Sub

#Region "Cell"
    Private Function RequiredCell() As Boolean
        Dim _Flag As Boolean = True
        ' The offset accounts are only required when a scale or clean step will run.
        If Not (chkIsScale.Checked Or chkIsClear.Checked) Then Return _Flag

        With dgvList
            Dim _Row As Integer

            .ErrorClear()
            For _Row = 0 To .RowCount - 1
                ' Null and empty values both count as missing; every empty row is marked, not just
                ' the first.
                If JS_fIsNull(.Item("OffAcctID", _Row).Value, "").Equals("") Then
                    .Item("OffAcctID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    _Flag = False
                End If
            Next
        End With
        ' Switches to tab 1 when any row is missing its account.
        If Not _Flag Then sptOption.SelectedTabIndex = 1
        Return _Flag
    End Function
#End Region

#Region "Save"
    Private Function GridSave() As Boolean
        Dim _Flag As Boolean = False
        Dim _Cmd As New SqlCommand
        Dim _CNN As New SqlConnection(AP_Code.CNN)
        Dim _CmdS As New SqlCommand
        Dim _da As New SqlDataAdapter
        Dim _Row As Integer

        Try
            dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For _Row = 0 To _dt.Rows.Count - 1
                ' Unchanged rows are marked Added so every row is sent, not just the edited ones.
                If _dt.Rows(_Row).RowState = DataRowState.Unchanged Then
                    _dt.Rows(_Row).SetAdded()
                End If
                _dt.Rows(_Row).EndEdit()
            Next
            If _CNN.State <> ConnectionState.Open Then _CNN.Open()
            With _da
                .InsertCommand = _Cmd
                With .InsertCommand
                    .Connection = _CNN
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "IV_spInventoryAVGSetup_Save"
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 20, "InvAcctID")
                    .Parameters.Add("@OffAcctID", SqlDbType.VarChar, 20, "OffAcctID")
                End With
                ' Insert and update share one command, so added and modified rows both go through
                ' IV_spInventoryAVGSetup_Save with the two account columns.
                .UpdateCommand = .InsertCommand
            End With
            Dim _Chg As DataTable
            ' Deleted rows are left out, so removing a grid row never reaches the database here.
            _Chg = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not _Chg Is Nothing Then
                _da.Update(_Chg)
            End If
            _Flag = True
        Catch ex As Exception
            ' A save error is shown and returns False, which stops AddClick before any
            ' calculation.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close()
            _CNN.Dispose()
            _Cmd.Dispose()
        End Try
        Return _Flag
    End Function
#End Region
#End Region
End Class
