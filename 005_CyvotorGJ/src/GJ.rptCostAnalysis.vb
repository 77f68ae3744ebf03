' A report form that runs the cost analysis for a chosen period, job and cost code. Loading fills
' the pickers and enables printing. Printing first packs the filters into a JS_MenuRun, then saves
' the branch and account selections under its SessionID. Next it runs the GJ_rptCostAnalysis
' stored procedure, and the report is shown only if that succeeds. The report's SQL reads a table
' whose name is built from JS_OutputName, the same value the procedure gets as @OutputName.
Imports System.Data.SqlClient
Public Class GJ_rptCostAnalysis
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_JobList1.Data("")
        CF_CostList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "GJ"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = CByte(JS_iData1.Value)
            .JobID = CF_JobList1.Text
            .CostID = CF_CostList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_GJ_tmpCostAnalysis]"
        End With
        ' If either selection fails to save, the print stops here and neither the procedure nor
        ' the report runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean

        Dim SQLComm As New SqlClient.SqlCommand
        Dim SQLConn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        ' Stays False unless ExecuteNonQuery finishes; any exception is shown in a message box and
        ' swallowed, so the caller simply skips the report.
        RunSP = False
        Try
            SQLConn.Open()
            With SQLComm
                .Connection = SQLConn
                ' Zero removes the command time limit, so a long procedure is never cut off by a
                ' timeout.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptCostAnalysis"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@JobID", _FR.JobID)
                .Parameters.AddWithValue("@CostID", _FR.CostID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConn.Close()
            SQLConn.Dispose()
            SQLComm.Dispose()
        End Try
    End Function
End Class
