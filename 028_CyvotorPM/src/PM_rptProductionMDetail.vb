' Produces a production detail report. On load, the filter controls get their default data. A
' print click gathers the chosen period, branch, object, order, item, stage and option into a
' JS_MenuRun. The branch and item-group selections are then saved under that run's SessionID, and
' either save failing stops the print. RunSP executes PM_rptProductionReportM, and only if it
' succeeds is the report opened from the table named with JS_OutputName.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class PM_rptProductionMDetail
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0) 'Loai doi tuong
        CF_ItemList1.Data(0)      'Nguyen lieu
        CF_StageList1.Data("")    'Cong doan san xuat
        Status = 1
        JS_ActionBar1.PrintEnable() = TRUE
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "PM"
            .ReportID = MenuID
            .SessionID = RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .EntryID = AP_ListPM1.Text
            .ItemID = CF_ItemList1.Text
            ' ColorID carries the selected production stage, which RunSP passes on as @StageID.
            .ColorID = CF_StageList1.Text
            .iOption = optFillter.Value
            ' The option text joins the displayed selections, including the sales-order and
            ' item-group pickers, which have no field of their own here.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & _
                           AP_ListSO1.TextSelected & AP_ListPM1.TextSelected & _
                          CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected & _
                          optFillter.TextSelected

            .CanPrt = CanPrt
            ' The z-prefixed table name uses the same JS_OutputName that RunSP passes as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionReportM]"
        End With
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' Zero removes the command time limit, so a long report run is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "PM_rptProductionReportM"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                ' The sales-order and production-order IDs are read straight from the controls,
                ' and the PM value equals _FR.EntryID.
                .Parameters.AddWithValue("@SOID", AP_ListSO1.Text)
                .Parameters.AddWithValue("@PMID", AP_ListPM1.Text)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@StageID", _FR.ColorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' On failure the message is shown and RunSP stays False, so the report is not opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
    End Function
End Class
