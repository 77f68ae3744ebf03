' Turns a click on a cash-book context menu into a report run. The handler builds a fresh
' JS_MenuRun from the menu's current run and saves the clicked entry as the "CashAcctID" account
' selection for the session. It then calls the RunSP function matching the clicked item's Tag.
' Each RunSP function sets the SQL and report ID on the run, then executes a stored procedure that
' fills a temp table named after Common.JS_OutputName. Only when that procedure succeeds is the
' run passed to Cyvotor.FR.MenuFR.JS_MenuFR.
Imports Cyvotor.ALL
Imports Cyvotor.Libs

''' <summary>
''' Context Menu
''' </summary>
<System.ComponentModel.ToolboxItem(False)>
Public Class CB_ContextMenu : Inherits JS_ContextMenu
    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Handle MenuClick
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MenuClick
        ' A new run object is built for each click, so the SQL and ReportID that the RunSP
        ' functions write go into this object rather than into the menu's own MenuRun.
        Dim _menuRun As New JS_MenuRun
        With _menuRun
            .Load(MenuRun.ReportID)
            .ModuleID = "CB"
            .EntryID = MenuRun.EntryID
        End With
        '
        Dim insAccountX As New CF_AccountSelect
        ' The account selection is saved under the run's session ID before any procedure runs; the
        ' same SessionID is later passed to the procedure as @SessionID.
        With insAccountX
            .CFID = "CashAcctID"
            .AccountID = _menuRun.EntryID
            .Save4(_menuRun.SessionID)
        End With

        ' Tag is read late-bound from an Object sender. Any tag other than CBR, CBP or CBL runs no
        ' procedure, but the account selection above has already been saved.
        Select Case sender.Tag
            Case "CBR"                                 'Journal Receipt
                If RunSPCBR(_menuRun) Then Cyvotor.FR.MenuFR.JS_MenuFR(_menuRun)
            Case "CBP"                                 'Journal Payment
                If RunSPCBP(_menuRun) Then Cyvotor.FR.MenuFR.JS_MenuFR(_menuRun)
            Case "CBL"                                 'Cash Ledger
                If RunSPCBL(_menuRun) Then Cyvotor.FR.MenuFR.JS_MenuFR(_menuRun)
        End Select

    End Sub

    ''' <summary>
    ''' Create Data for Report: Journal Receipt
    ''' </summary>
    ''' <param name="_FR"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RunSPCBR(ByVal _FR As JS_MenuRun) As Boolean
        ' The output name sits inside a bracketed table name, so each "]" is doubled to keep it
        ' inside the brackets. For example, "A]B" gives [zA]]B_CB_tmpJournalReceipt]. The
        ' procedure receives the raw name through @OutputName.
        _FR.SQL = "SELECT * FROM [z" & Replace(Common.JS_OutputName, "]", "]]") & "_CB_tmpJournalReceipt]"
        _FR.ReportID = "CBY01"
        ' Stays False unless ExecuteNonQuery completes. The Catch shows the message and exits with
        ' False, and Finally still closes and disposes the connection and command.
        RunSPCBR = False
        '
        Dim sqlCom As New SqlClient.SqlCommand
        Dim sqlConn As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Try
            sqlConn.Open()
            With sqlCom
                .Connection = sqlConn
                ' A timeout of 0 lets the report build run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_rptJournalReceipt"
                '
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSPCBR = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCom.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Create Data for Report: Journal Payment
    ''' </summary>
    ''' <param name="_FR"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RunSPCBP(ByVal _FR As JS_MenuRun) As Boolean
        ' Uses the same table naming as RunSPCBR, pointed at the payment temp table and report
        ' CBY02.
        _FR.SQL = "SELECT * FROM [z" & Replace(Common.JS_OutputName, "]", "]]") & "_CB_tmpJournalPayment]"
        _FR.ReportID = "CBY02"
        RunSPCBP = False
        '
        Dim sqlCom As New SqlClient.SqlCommand
        Dim sqlConn As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Try
            sqlConn.Open()
            With sqlCom
                .Connection = sqlConn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_rptJournalPayment"
                '
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSPCBP = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCom.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Create Data for Report: Cash Book
    ''' </summary>
    ''' <param name="_FR"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RunSPCBL(ByVal _FR As JS_MenuRun) As Boolean
        _FR.SQL = "SELECT * FROM [z" & Replace(Common.JS_OutputName, "]", "]]") & "_CB_tmpCashLedger]"
        ' SQL1 gives one summary row per account from the same temp table. The ending balance is
        ' the opening balance plus the summed debits minus the summed credits. For example,
        ' BaseBal 100 with Debit rows 30 and 20 and a Credit row of 10 gives BaseEnd 140. OrglEnd
        ' is worked out the same way from the Orgl columns. Because BaseBal and OrglBal are in the
        ' GROUP BY, rows for one account with different opening balances come out as separate
        ' rows.
        _FR.SQL1 = "SELECT AccountID, AccountName, OrglID, BaseBal, OrglBal, SUM(Debit) AS Debit, SUM(Credit) AS Credit, " & _
        "BaseBal+SUM(Debit)-SUM(Credit) AS BaseEnd, SUM(OrglDeb) AS OrglDeb, SUM(OrglCrd) AS OrglCrd, " & _
        "OrglBal+SUM(OrglDeb)-SUM(OrglCrd) AS OrglEnd FROM [z" & Replace(Common.JS_OutputName, "]", "]]") & "_CB_tmpCashLedger] " & _
        "GROUP BY AccountID, AccountName, OrglID, BaseBal, OrglBal"
        _FR.ReportID = "CBY11.1"
        RunSPCBL = False
        '
        Dim sqlCom As New SqlClient.SqlCommand
        Dim sqlConn As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Try
            sqlConn.Open()
            With sqlCom
                .Connection = sqlConn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                ' Unlike the two journal procedures, this call passes no @ObjectID.
                .CommandText = "CB_rptCashLedger1"
                '
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSPCBL = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Function
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCom.Dispose()
        End Try
    End Function

End Class
