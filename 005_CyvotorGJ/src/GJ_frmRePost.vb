' Reposts vouchers in a chosen date range by running posting stored procedures on a background
' worker. The Add action locks the form and starts the worker. The worker fills one JS_MenuRun
' with the picker's dates and either posts everything in a single ledger call or runs the
' procedure for each ticked module and then the ledger procedure. When the worker finishes, the
' form is unlocked, the elapsed minutes are shown and an audit entry is written; _Time carries the
' start time from locking to unlocking.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class GJ_frmRePost
    Inherits JS_Form
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' DoWork runs Calc off the UI thread; RunWorkerCompleted brings control back to the UI thread
    ''' to unlock the form.
    ''' </summary>
    Private WithEvents bwk As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Stamped by LockControl(True) and read by LockControl(False) to report elapsed minutes.
    ''' </summary>
    Private _Time As Date

#Region "Form"
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' With JS_IsWelvoTro set, the picker is not a range and both dates become editable.
        AP_PeriodDate1.IsRange = Not JS_IsWelvoTro
        AP_PeriodDate1.Data("")
        CanAdd = True
        Status = 1
        If JS_IsWelvoTro Then
            AP_PeriodDate1.Date1Enabled = True
            AP_PeriodDate1.Date2Enabled = True
        End If
    End Sub
#End Region
#Region "Chk All"
    ''' <summary>
    ''' Ticks every JS_CheckBox inside grb and skips other controls, then sets chkAll and chkNone so
    ''' they behave as an exclusive pair.
    ''' </summary>
    Private Sub chkAll_Click(sender As Object, e As EventArgs) Handles chkAll.Click
        For Each p In grb.Controls
            If Not TypeOf (p) Is Cyvotor.Libs.JS_CheckBox Then Continue For
            p.Checked = True
        Next
        chkAll.Checked = True
        chkNone.Checked = False
    End Sub
    ''' <summary>
    ''' Mirror of chkAll_Click: unticks every JS_CheckBox in grb.
    ''' </summary>
    Private Sub chkNone_Click(sender As Object, e As EventArgs) Handles chkNone.Click
        For Each p In grb.Controls
            If Not TypeOf (p) Is Cyvotor.Libs.JS_CheckBox Then Continue For
            p.Checked = False
        Next
        chkAll.Checked = False
        chkNone.Checked = True
    End Sub
#End Region

#Region "Calc"
    Private Sub bwk_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwk.DoWork
        Calc()
    End Sub
    ''' <summary>
    ''' LockControl(False) writes the success text and the audit entry first; on error the text is
    ''' then overwritten by the message, so the audit entry is written either way.
    ''' </summary>
    Private Sub bwk_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwk.RunWorkerCompleted
        LockControl(False)
        If e.Error IsNot Nothing Then
            ProgressBarX1.Text = e.Error.Message
            JS_sErrShow(e.Error.Message, "Thông báo lỗi ...")
        End If
    End Sub
    Private Sub LockControl(ByVal _IsLock As Boolean)
        Me.CloseButton = Not _IsLock
        JS_ActionBar1.Enabled = Not _IsLock
        AP_PeriodDate1.Enabled = Not _IsLock
        grb.Enabled = Not _IsLock
        If _IsLock Then
            _Time = Now
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
            ProgressBarX1.Text = "Đang thực hiện . . ."
        Else
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
            ' DateDiff by minute counts minute boundaries crossed, so 10:59:50 to 11:00:10 reports
            ' 1 minute, while 59 seconds inside one minute reports 0.
            ProgressBarX1.Text = "Đã thực hiện cập nhật sổ cái thành công. Thời gian thực hiện: " & DateDiff(DateInterval.Minute, _Time, Now).ToString & " phút"
            JS_sAuditLog(MenuID, "Exec", AP_PeriodDate1.PeriodID1 & " - " & AP_PeriodDate1.PeriodID2, 0)
        End If
    End Sub
    Private Sub Calc()
        ' Errors reach RunWorkerCompleted, which unlocks the form on the UI thread.
        Run()
    End Sub
#End Region

#Region "Create Report"
    Private Function BefExec() As Boolean
        BefExec = True
    End Function
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' BefExec returns True as written, so this check never stops the run.
        If Not BefExec() Then Exit Sub
        LockControl(True)
        ' Lets the locked controls and the marquee repaint before the worker starts.
        Application.DoEvents()
        bwk.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' True only when every JS_CheckBox in grb, other than those tagged NONE, is ticked; with no
    ''' such boxes it is also True.
    ''' </summary>
    Private Function IsAll()
        For Each p In grb.Controls
            If Not TypeOf (p) Is Cyvotor.Libs.JS_CheckBox Then Continue For
            If JS_fIsNull(p.Tag, "").Equals("NONE") Then Continue For
            If Not p.Checked Then Return False
        Next
        Return True
    End Function
    Private Function Run() As Boolean
        Dim _FR As New JS_MenuRun
        With _FR
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
        End With

        ' Everything ticked means one ledger call with @iPost = 1; otherwise each module is posted
        ' on its own and the ledger follows with @iPost = 0.
        If IsAll() Then
            With _FR
                .IsChecked = True
                .iOption = 1
                .EntryID = "GJ_spJournalEntry_Post"
            End With
            Me.Run(_FR)
        Else
            ' Keeps @iPost out of the module calls below; the same _FR is reused, and only EntryID
            ' changes from step to step.
            _FR.IsChecked = False
            ' BR, BP, RV and PV share one CB_spPRVoucher_Post call, made when any of them is
            ' ticked; which of the four are ticked is not passed to it.
            If chkIsBR.Checked = False AndAlso chkIsBP.Checked = False AndAlso chkIsRV.Checked = False AndAlso chkIsPV.Checked = False Then
            Else
                With _FR
                    .EntryID = "CB_spPRVoucher_Post"
                    Run(_FR)
                End With
            End If
            If chkIsIE.Checked = True Then
                _FR.EntryID = "IV_spIEInventory_Post"
                Run(_FR)
            End If
            If chkIsIT.Checked = True Then
                _FR.EntryID = "IV_spTransferItem_Post"
                Run(_FR)
            End If
            If chkIsIC.Checked = True Then
                _FR.EntryID = "IV_spCombine_Post"
                Run(_FR)
            End If
            'Tai san co dinh
            If chkIsFN.Checked = True Then
                _FR.EntryID = "FA_spNewAsset_Post"
                Run(_FR)
            End If
            If chkIsFA.Checked = True Then
                _FR.EntryID = "FA_spAdjustment_Post"
                Run(_FR)
            End If
            If chkIsFQ.Checked = True Then
                _FR.EntryID = "FA_spLiquidation_Post"
                Run(_FR)
            End If
            'Mua hang
            If chkIsPI.Checked = True Then
                _FR.EntryID = "PI_spPurchasingItem_Post"
                Run(_FR)
            End If
            If chkIsVP.Checked = True Then
                _FR.EntryID = "PI_spPurchasingInvoice_Post"
                Run(_FR)
            End If
            'Ban Hang
            If chkIsSI.Checked = True Then
                _FR.EntryID = "SI_spSellingItem_Post"
                Run(_FR)
            End If
            If chkIsSV.Checked = True Then
                _FR.EntryID = "SI_spSellingInvoice_Post"
                Run(_FR)
            End If
            'Gia cong
            If chkIsOF.Checked = True Then
                _FR.EntryID = "PM_spProductionFinished_Post"
                Run(_FR)
            End If
            If chkIsOV.Checked = True Then
                _FR.EntryID = "OM_spProcessingInvoice_Post"
                Run(_FR)
            End If
            'Cap nhat so cai
            With _FR
                ' This final ledger pass runs even when no module box is ticked.
                .IsChecked = True
                .iOption = 0
                .EntryID = "GJ_spJournalEntry_Post"
            End With
            Me.Run(_FR)
        End If
    End Function
    ''' <summary>
    ''' Each call opens and disposes its own connection. A failure is shown to the user and returns
    ''' False, but the caller ignores the result, so later steps still run.
    ''' </summary>
    Private Function Run(ByVal _FR As JS_MenuRun) As Boolean
        Run = False
        Dim Cnn As New SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlCommand
        Try
            Cnn.Open()
            With cmd
                .Connection = Cnn
                ' Zero removes the command timeout, so long posting runs are not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = _FR.EntryID
                ' MRowID is always "%" here; only the date range narrows the procedure's work.
                .Parameters.AddWithValue("@MRowID", "%")
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                ' @iPost is sent only for the ledger procedure calls, which are the only ones made
                ' with IsChecked set.
                If _FR.IsChecked Then .Parameters.AddWithValue("@iPost", _FR.iOption)
                .ExecuteNonQuery()
            End With
            Run = True
            Exit Function
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Run = False
            Exit Function
        Finally
            Cnn.Close()
            Cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
#End Region

End Class
