' Shows a cash-ledger report for a chosen period, branch and cash accounts. On load the period
' picker, the account selector and the print button are set up. Clicking Print builds a JS_MenuRun
' with the report settings and two queries on a table named from JS_OutputName. It then saves the
' branch and account choices under the session ID and runs a stored procedure that gets the same
' session and output name. Only if the procedure succeeds is the report opened.
#Region " Import "
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
#End Region

Public Class CB_rptCashLedger

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_AccountSelect1.CFID = "CashAcctID"

        Status = 1

        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "CB"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CB_tmpCashLedger]"
            ' Totals are per account, with closing = opening + debits − credits in base and
            ' original amounts; for example, BaseBal 100, Debit 50 and Credit 30 give BaseEnd 120.
            .SQL1 = "SELECT AccountID, AccountName, OrglID, BaseBal, OrglBal, SUM(Debit) AS Debit, SUM(Credit) AS Credit, " _
                 & "BaseBal+SUM(Debit)-SUM(Credit) AS BaseEnd, SUM(OrglDeb) AS OrglDeb, SUM(OrglCrd) AS OrglCrd, OrglBal+SUM(OrglDeb)-SUM(OrglCrd) AS OrglEnd " _
                 & "FROM [z" & JS_OutputName & "_CB_tmpCashLedger] GROUP BY AccountID, AccountName, OrglID, BaseBal, OrglBal"
        End With

        ' A failed save stops Print before the procedure runs, so the procedure never gets a
        ' session whose selections were not stored.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub

        'Run SP
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)

    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _bCommand As Boolean = False

        Dim _sqlComm As New SqlCommand
        Dim _sqlConn As New SqlConnection(AP_Code.CNN())
        Try
            _sqlConn.Open()
            With _sqlComm
                .Connection = _sqlConn
                ' A timeout of 0 lets a long procedure run without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_rptCashLedger" & JS_Option21.Value.ToString
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With

            _bCommand = True
        Catch ex As Exception
            ' The error is shown and the function returns False, so the report is not opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _sqlConn.Close()
            _sqlConn.Dispose()
            _sqlComm.Dispose()
        End Try

        Return _bCommand
    End Function
End Class
