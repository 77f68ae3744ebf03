' Collects report filters on a form and, on print, gathers them into a JS_MenuRun that carries the
' session ID, dates, object, day count and options. The branch and account selections are saved
' under that session ID first; if either save returns False, printing stops. The
' DM_rptAPObjectTrialWithDue stored procedure is then run with the same values. Only when it
' succeeds is the report opened, reading the table the procedure was given through @OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Public Class DM_rptAPObjectTrialWithDue
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Limits the account picker to rows flagged IsDebt=1 whose AccountID starts with "3".
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"
        Status = 1


        JS_ActionBar1.PrintEnable = True
        ' Date2 is set after Data("") so the end date defaults to today.
        AP_PeriodDate1.Date2 = Today
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' Year2 carries the day count from nudiDay, and RunSP passes it to the procedure as
            ' @iDay.
            .Year2 = nudiDay.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .iOption = JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected
            ' The table name is built from JS_OutputName, the same value RunSP sends as
            ' @OutputName, so the report reads what the procedure writes.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_DM_tmpAPObjectTrialWithDue]"
            .CanPrt = CanPrt
        End With
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then : Exit Sub : End If
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then : Exit Sub : End If
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim CMD As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With CMD
                .Connection = cnn
                ' A timeout of zero lets the command wait with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptAPObjectTrialWithDue"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iDay", _FR.Year2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
                _Return = True
            End With
        Catch ex As Exception
            ' On any exception the message is shown and False is returned, so the report is not
            ' opened.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            CMD.Dispose()
        End Try
        Return _Return
    End Function

End Class
