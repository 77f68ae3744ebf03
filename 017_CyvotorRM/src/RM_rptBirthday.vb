' Builds a birthday report in two steps: a stored procedure is run with the chosen session, dates
' and output name, then the report form is opened with a query that reads a table named from that
' same output name. The branch choice is saved first, and a failure at either step stops the
' report from opening.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Public Class RM_rptBirthday
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Cyvotor.Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "RM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = 1
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_RM_tmpBirhday]"
        End With
        ' The branch choice is saved under the session ID before the procedure runs; if saving
        ' fails, nothing runs or opens.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery completes, so any exception makes the caller skip the
        ' report.
        RunSP = False
        Dim Comm As New SqlClient.SqlCommand
        Dim Conn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            Conn.Open()
            With Comm
                .Connection = Conn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_rptBirhday"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are always
            ' released.
            Conn.Close()
            Conn.Dispose()
            Comm.Dispose()
        End Try
    End Function
End Class
