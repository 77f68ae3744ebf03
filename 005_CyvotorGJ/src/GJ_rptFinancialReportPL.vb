' Prepares and prints a profit-and-loss style financial report. On load it resets the period
' selector and enables printing. Print fills a report-run descriptor from the period, branch,
' option and data controls, and saves the branch selection under the session ID. It then runs a
' stored procedure that fills a per-output table. The report opens only if both steps succeed, and
' it reads that table through the descriptor's SQL.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Database
Imports Cyvotor.Libs.Control
Imports Cyvotor.Libs.Common


Imports Cyvotor.FR.MenuFR
Public Class GJ_rptFinancialReportPL

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        AP_Period1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun

        With _FR
            ' ReportID combines MenuID with the chosen option value, so each option selects a
            ' separate report.
            .ReportID = MenuID & "." & JS_Option31.Value.ToString
            .ModuleID = "GJ"
            .SessionID = RowID
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .QuarterID1 = AP_Period1.QuarterID1
            .QuarterID2 = AP_Period1.QuarterID2
            .Year1 = AP_Period1.Year1
            .Year2 = AP_Period1.Year2

            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            ' This table name must match what the stored procedure fills, since both use
            ' JS_OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_GJ_tmpFinancialReportPL15]"
        End With

        ' If saving the branch selection fails, nothing is run or shown.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0

                .Parameters.Clear()

                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptFinancialReportPL15"

                ' Dates, quarters, years and branch text are set on _FR but are not sent to the
                ' procedure.
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
    End Function
End Class
