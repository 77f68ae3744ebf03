' Loads the period, object list and a debt-account picker limited to accounts beginning with 3,
' then turns the print click into a JS_MenuRun request. On print, branch and account choices are
' saved under the session ID, a stored procedure named by JS_Option21 fills output tables, and the
' report menu opens only if that procedure succeeds.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs

Public Class DM_rptAPObjectLedger

#Region "Events"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)

        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"

        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As JS_MenuRun
        _FR = New JS_MenuRun
        With _FR
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt

            ' Option value 1 picks the "A" table pair (…ObjectLedgerA and …ObjectLedgerA1); any
            ' other value picks the "O" pair, matching the procedure suffix chosen in RunSP.
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_DM_tmpObjectLedger" & IIf(JS_Option21.Value = 1, "A", "O") & "]"
            .SQL1 = "SELECT * FROM [z" + JS_OutputName + "_DM_tmpObjectLedger" & IIf(JS_Option21.Value = 1, "A1", "O1") & "]"
        End With

        ' If either Save returns False, printing stops before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
#End Region

#Region "Functions"
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SQLCommand1 As SqlCommand
        Dim CNN1 As SqlConnection

        SQLCommand1 = New SqlCommand

        CNN1 = New SqlConnection(AP_Code.CNN)

        Try
            CNN1.Open()
            With SQLCommand1
                .Connection = CNN1
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptObjectLedger" & IIf(JS_Option21.Value = 1, "A", "O")
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown and not rethrown, so RunSP stays False and no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and failure alike, so the connection and command are always
            ' released.
            CNN1.Close()
            CNN1.Dispose()
            SQLCommand1.Dispose()
        End Try
    End Function


#End Region

End Class
