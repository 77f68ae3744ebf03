' Builds and shows a cost summary report. On load, the period, job and cost pickers are filled and
' printing is enabled. On print, the chosen filters are gathered into a JS_MenuRun and the branch
' and account selections are saved under its session ID. The GJ_rptCostSum stored procedure then
' runs. Only if it succeeds is the run passed to MenuFR, which reads the table named from
' JS_OutputName.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR

Public Class GJ_rptCostSum
#Region " Panel1 "

    Private Sub Me_Load(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_JobList1.Data("")
        CF_CostList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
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
            .OptionText = AP_BranchSelect1.TextSelected & _
                          CF_AccountSelect1.TextSelected
            .CanPrt = CanPrt
            ' Any closing bracket in the output name is doubled so the name stays inside the
            ' bracketed identifier, e.g. "a]b" gives [za]]b_GJ_tmpCostSum].
            .SQL = "SELECT * FROM [z" & Replace(Cyvotor.Libs.Common.JS_OutputName, "]", "]]") & "_GJ_tmpCostSum]"
        End With
        ' If either selection fails to save, printing stops before the stored procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Return
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Return
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
#End Region

#Region " RunSP "
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim oCmd As New SqlClient.SqlCommand
        Dim oCnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN())
        Try
            oCnn.Open()
            With oCmd
                .Connection = oCnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptCostSum"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@JobID", _FR.JobID)
                .Parameters.AddWithValue("@CostID", _FR.CostID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only after ExecuteNonQuery returns, so any exception leaves False
            ' and shows the message instead.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are closed and disposed whether or not the call failed.
            oCnn.Close()
            oCnn.Dispose()
            oCmd.Dispose()
        End Try


    End Function

#End Region
End Class
