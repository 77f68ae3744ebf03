' Runs a transfer-inventory report: on load the form sets default filters, and on print it copies
' the period, dates, object, branch and iData into a JS_MenuRun. It then saves the branch
' selection under the session, runs the stored procedure TX_rptTransferInv, and passes the run to
' FR.MenuFR.JS_MenuFR only if both steps succeed.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR

Public Class TX_rptTransferInv
#Region "Private variable"
#End Region

#Region "Method"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(0, 1)
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        JS_iData1.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "TX"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .BranchID = AP_BranchSelect1.Text
            ' Branch text and object text are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected
            ' CByte throws if the value is outside 0 to 255.
            .iData = CByte(JS_iData1.Value)
            .CanPrt = CanPrt
            ' The table name uses the same JS_OutputName that RunSP passes as @OutputName, so the
            ' two must stay in step.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_TX_tmpTransferInv]"
        End With

        ' Any False return stops here, so no report is shown.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub

        If Not RunSP(_FR) Then Exit Sub

        FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _prm As SqlClient.SqlParameterCollection

        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' With SqlClient, a timeout of 0 means no time limit.
                .CommandTimeout = 0
                _prm = .Parameters
                _prm.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TX_rptTransferInv"

                _prm.AddWithValue("@SessionID", _FR.SessionID)
                _prm.AddWithValue("@Date1", _FR.Date1)
                _prm.AddWithValue("@Date2", _FR.Date2)
                _prm.AddWithValue("@ObjectID", _FR.ObjectID)
                _prm.AddWithValue("@iData", _FR.iData)
                _prm.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            ' This is reached only after ExecuteNonQuery succeeds; any exception shows a message
            ' and the result stays False.
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

#End Region

End Class
