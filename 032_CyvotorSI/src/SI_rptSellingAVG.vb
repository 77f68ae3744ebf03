' Builds a selling-average report form: on load it fills the period, object and item pickers and
' enables printing. Printing copies the picker values into a JS_MenuRun and saves the branch and
' item-group choices under the session ID. It then runs the SI_rptSellingAVG stored procedure, and
' only on success passes the run to MenuFR. The run's SQL selects from a table named from
' JS_OutputName, the same name the procedure receives.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class SI_rptSellingAVG

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _rpt As New JS_MenuRun
        With _rpt
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + _
                            CF_ItemGrpSelect1.TextSelected + CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingAVG]"
        End With
        ' Branch and item-group choices are not procedure parameters; they are stored under the
        ' session ID, and a failed save ends the print before the procedure runs.
        If AP_BranchSelect1.Save(_rpt.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_rpt.SessionID) = False Then Exit Sub
        If RunSP(_rpt) Then MenuFR.JS_MenuFR(_rpt)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim mReturn As Boolean = False, cmd As New SqlClient.SqlCommand, CNN As New SqlClient.SqlConnection(AP_Code.CNN())
        Try
            CNN.Open()
            With cmd
                .Connection = CNN
                ' A timeout of 0 lets a long report query run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingAVG"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            mReturn = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and on failure, so the connection is always released.
            CNN.Close() : CNN.Dispose() : cmd.Dispose()
        End Try
        Return mReturn
    End Function
End Class
