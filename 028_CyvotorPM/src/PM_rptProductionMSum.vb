' Drives a production summary report: on load it fills the period, object, item and stage pickers,
' and Print gathers the filters into a JS_MenuRun. Branch and item-group selections are saved
' under the session ID, then RunSP runs a stored procedure with those filters. Only when RunSP
' succeeds does the report open, reading the table the procedure wrote.
Imports Cyvotor.Libs
Imports Cyvotor.FR

Public Class PM_rptProductionMSum

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data()
        CF_ObjectList1.Data(1)
        CF_ItemList1.Data(0)
        CF_StageList1.Data()
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub


    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        Dim _Frm As New JS_MenuRun

        With _Frm
            .ModuleID = "PM"
            .ReportID = MenuID
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            ' The stage selection travels in ColorID, and RunSP sends it as @StageID.
            .ColorID = CF_StageList1.Text
            .iOption = optFillter.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_ListSO1.TextSelected & AP_ListPM1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected & optFillter.TextSelected
            .CanPrt = CanPrt

            ' The table name must match the @OutputName passed to the procedure; with
            ' JS_OutputName "X" it reads [zX_PM_tmpProductionReportM].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionReportM]"

        End With

        ' Both saves run before the procedure; if either returns False, neither the procedure nor
        ' the report runs.
        If AP_BranchSelect1.Save(_Frm.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_Frm.SessionID) = False Then Exit Sub

        If RunSP(_Frm) Then MenuFR.JS_MenuFR(_Frm)

    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery finishes; any exception shows its message and returns
        ' False.
        RunSP = False
        Dim _cmd As New SqlClient.SqlCommand
        Dim _SQLConnect As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            _SQLConnect.Open()
            With _cmd
                .Connection = _SQLConnect
                ' Zero removes the command timeout, so a long report run is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionReportM"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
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
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success or failure, so the connection is released even when Open throws.
            _SQLConnect.Close()
            _SQLConnect.Dispose()
            _cmd.Dispose()
        End Try
    End Function

End Class
