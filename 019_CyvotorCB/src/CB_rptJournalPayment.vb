' Sets up and prints a cash payment journal report. On load the period, object and account pickers
' are initialised and printing is enabled. A print click builds the report request and saves the
' branch and account picks under the session ID. It then runs the stored procedure that fills a
' per-output temporary table, and opens the report over that table only if the procedure
' succeeded.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports DevComponents.DotNetBar

Public Class CB_rptJournalPayment


    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "CashAcctID"
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun

        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "CB"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected

            .CanPrt = Me.CanPrt
            ' The table name is built from JS_OutputName, and RunSP passes the same value as
            ' @OutputName, so both must name the table the procedure fills.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CB_tmpJournalPayment]"
            ' Second dataset: total Credit per AccountID and AccountName taken from the same
            ' table.
            .SQL1 = "SELECT AccountID, AccountName, SUM(Credit) AS Credit FROM [z" & JS_OutputName & "_CB_tmpJournalPayment] GROUP BY AccountID, AccountName"
        End With

        ' The procedure gets no branch or account parameter, so both picks are saved under the
        ' session ID first; if either save fails, nothing runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then
            _FR = Nothing
            Exit Sub
        End If
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then
            _FR = Nothing
            Exit Sub
        End If

        'Kiểm tra và Cập nhật lại Option
        If RunSP(_FR) = True Then
            MenuFR.JS_MenuFR(_FR)
        End If
        _FR = Nothing
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Cnn As SqlConnection = New SqlConnection(AP_Code.CNN)
        Dim _Cmd As SqlCommand = New SqlCommand
        Dim _bRes As Boolean = False
        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' Zero means the command waits with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_rptJournalPayment"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _bRes = True
        Catch ex As Exception
            ' The error is shown and False is returned, so the caller skips opening the report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
        Return _bRes
    End Function
End Class
