' Builds and prints a report from a chosen period, branch and object list. On load, the form sets
' up the period and object pickers and turns on printing. On a print click, it fills a JS_MenuRun
' with the selections and saves the branch choice under the session id. It then runs the
' PM_rptProductionConfront stored procedure, and only if that succeeds does it pass the request to
' MenuFR.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Public Class OM_rptProcessingConfront

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun
        With FR
            .ReportID = MenuID
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            .iData = JS_iData1.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' These three queries name tables built from JS_OutputName, which is the same value
            ' RunSP sends as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionConfront]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionConfrontF]"
            .SQL2 = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionConfrontM]"
        End With
        ' If saving the branch choice under the session id fails, the procedure is not run and no
        ' report opens.
        If Not AP_BranchSelect1.Save(FR.SessionID) Then Exit Sub
        If RunSP(FR) Then MenuFR.JS_MenuFR(FR)
    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmm As New SqlClient.SqlCommand
        Dim Cnn As New SqlClient.SqlConnection(AP_Code.CNN)

        Try
            Cnn.Open()
            With Cmm
                .Connection = Cnn
                ' A timeout of 0 means no limit, so a long-running procedure is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionConfront"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only after ExecuteNonQuery returns; any exception shows its message
            ' and leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on both success and failure, so the connection and command are always
            ' released.
            Cnn.Close()
            Cnn.Dispose()
            Cmm.Dispose()
        End Try
    End Function

End Class
