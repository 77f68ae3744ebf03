' Cash trial report screen. Load prepares the period picker and the cash-account selector. Print
' gathers the chosen dates, branch and options into one run description, saves the branch and
' account selections under the session ID, and runs the stored procedure. Only then does it open
' the report, whose query reads a table named from the output name.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class CB_rptCashTrial

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_AccountSelect1.CFID = "CashAcctID"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR = New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "CB"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = Me.CanPrt
            ' Each closing bracket is doubled so the name stays inside the bracketed identifier,
            ' so "a]b" becomes "a]]b".
            .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_CB_tmpCashTrial]"
        End With
        ' If either selection fails to save, printing stops before the procedure runs.
        If Not (AP_BranchSelect1.Save(_FR.SessionID)) Then Exit Sub
        If Not (CF_AccountSelect1.Save(_FR.SessionID)) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub


    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim _Command As New SqlCommand
        Dim _Connection = New SqlConnection(AP_Code.CNN())
        Try
            _Connection.Open()
            With _Command
                .Connection = _Connection
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_rptCashTrial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Return = True
        Catch ex As System.Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Connection.Close()
            _Connection.Dispose()
            _Command.Dispose()
        End Try
        Return _Return
    End Function

End Class
