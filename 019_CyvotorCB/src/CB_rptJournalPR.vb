Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

''' <summary>
''' The cash journal report form. Print fills a JS_MenuRun from the filter controls, saves the
''' branch and cash account choices under RowID, and runs CB_rptJournalPR into a table named from
''' JS_OutputName; the report is then read back from that table.
''' </summary>
Public Class CB_rptJournalPR
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "CashAcctID"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "CB"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' SQL reads the rows that the procedure wrote. SQL1 totals Debit and Credit per
            ' account from the same table. Both must name the table that CB_rptJournalPR builds
            ' from @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CB_tmpJournalPR]"
            .SQL1 = "SELECT AccountID, AccountName, SUM(Debit) AS Debit, SUM(Credit) AS Credit FROM [z" & JS_OutputName & "_CB_tmpJournalPR] GROUP BY AccountID, AccountName"
        End With
        ' Branches and cash accounts reach the procedure through @SessionID.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        ' The account save runs only after the branch save succeeds. Both are stored under the
        ' SessionID the procedure receives, so either failure stops printing before RunSP.
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        ' The report is shown only when the procedure finished without an exception.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Runs CB_rptJournalPR on its own connection and returns True once it completes. Any exception
    ''' is shown to the user, and the function falls through to return False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim oSQLCommand As New SqlCommand
        Dim oSQLConnect As New SqlConnection(AP_Code.CNN())
        Try
            oSQLConnect.Open()
            With oSQLCommand
                .Connection = oSQLConnect
                ' Zero removes the time limit, so a long period cannot time out.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_rptJournalPR"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' This value builds the output table name, so it must be the same JS_OutputName
                ' used in SQL and SQL1.
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the call succeeded or failed.
            oSQLConnect.Close()
            oSQLConnect.Dispose()
            oSQLCommand.Dispose()
        End Try
        Return False
    End Function
End Class
