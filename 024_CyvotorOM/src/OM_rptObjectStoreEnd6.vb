' Collects report filters on a form and prints a report built by a stored procedure. On print, the
' branch, item group and store selections are first saved under the session ID. Only if all three
' saves succeed is the stored procedure run. It fills a table whose name includes JS_OutputName.
' When it succeeds, MenuFR receives the run settings and reads that same table.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class OM_rptObjectStoreEnd6
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID joins MenuID and the chosen option, so MenuID "OM1" with option 2
            ' gives "OM1.2".
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = JS_iData1.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name must match the @OutputName sent to the stored procedure in RunSP.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_OM_tmpObjectStoreEnd]"
        End With
        ' Any failed save stops printing before the stored procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Return
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Return
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then Return
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim iReturn As Boolean = False
        ' The connection opens inside Try, so an open failure shows the error message.
        Dim Cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim Cmd As New SqlClient.SqlCommand
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptObjectStoreEnd"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only Date2 is sent to the procedure; Date1 and the period IDs reach the report
                ' alone.
                .Parameters.AddWithValue("@Date", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' @iStore is always the fixed text "(6)", whatever store is selected.
                .Parameters.AddWithValue("@iStore", "(6)")
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            iReturn = True
        Catch ex As Exception
            ' After an error iReturn stays False, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close() : Cnn.Dispose() : Cmd.Dispose()
        End Try
        Return iReturn
    End Function
End Class
