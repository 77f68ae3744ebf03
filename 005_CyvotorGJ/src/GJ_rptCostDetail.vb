' Runs a cost detail report from this form. On print, the period, branch, job and cost choices are
' gathered into a JS_MenuRun, the branch and account selections are saved under its SessionID, and
' the GJ_rptCostDetail stored procedure is called with those values. Only when the procedure
' succeeds is the report opened, reading from a table whose name is built from
' Common.JS_OutputName, the same value passed to the procedure as @OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data
Imports System.Data.SqlClient

Public Class GJ_rptCostDetail
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_JobList1.Data("")
        CF_CostList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub


    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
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
            .iData = JS_iData1.Value

            .JobID = CF_JobList1.Text
            .CostID = CF_CostList1.Text
            ' OptionText joins the branch and account selection texts with no separator.
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected

            .CanPrt = CanPrt
            .SQL = "SELECT * " & _
             "FROM [z" + Common.JS_OutputName + "_GJ_tmpCostDetail]"
        End With

        ' Both selections are saved before the procedure runs; if either save returns False,
        ' printing stops without calling it.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub

        ' The report is shown only when RunSP returns True, so a failed procedure call shows an
        ' error and no report.
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _Result As Boolean = False

        Dim sqlComm As New SqlCommand
        Dim sqlConn As New SqlConnection(Common.AP_Code.CNN())

        Try
            'Mở kết nối
            sqlConn.Open()
            With sqlComm
                .Connection = sqlConn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptCostDetail"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@JobID", _FR.JobID)
                .Parameters.AddWithValue("@CostID", _FR.CostID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            _Result = True
        Catch ex As Exception
            ' Any exception, including a failed Open, is shown to the user and leaves _Result
            ' False instead of propagating.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            'Đóng kết nối
            sqlConn.Close()
            ' Close and Dispose run whether or not the call failed, releasing the connection and
            ' command each time.
            sqlConn.Dispose()
            sqlComm.Dispose()
        End Try

        RunSP = _Result
    End Function


End Class
