' Collects period, object, creator and executor filters, then on print fills a JS_MenuRun request,
' saves the branch selection under the session ID, and runs the TX_rptIsNoneVAT stored procedure
' for "PI" transactions. That procedure writes to a table named from Libs.JS_OutputName, and
' MenuFR then renders the report from that table. The procedure must finish before MenuFR reads
' the table.
Imports Cyvotor.FR
Imports Cyvotor
Imports System.Data.SqlClient

Public Class TX_rptPIIsNoneVAT
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(0, 1)
        AP_CreatorList.Data("(IsGroup=0)")
        AP_ExecutorList.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "TX"
            .SessionID = RowID 'Gán để lưu tùy chọn --> Chi nhánh
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .ObjectID = CF_ObjectList1.Text
            .CreatorID = AP_CreatorList.Text
            .ExecutorID = AP_ExecutorList.Text
            .BranchID = AP_BranchSelect1.Text
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' Any "]" in the output name is doubled so it stays inside one bracketed identifier.
            ' The same raw name goes to the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" & Replace(Libs.JS_OutputName, "]", "]]") & "_TX_tmpIsNoneVAT]"
        End With

        ' Printing stops if the branch save or the procedure fails, so the report is never opened
        ' after a failed step.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = False Then Exit Sub
        MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim Result As Boolean = False

        Dim _Sql As New SqlClient.SqlCommand
        Dim _OpenConn As New SqlClient.SqlConnection(Libs.AP_Code.CNN)

        Try
            _OpenConn.Open()

            With _Sql
                .Connection = _OpenConn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TX_rptIsNoneVAT"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@TransID", "PI")
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@ExecutorID", _FR.ExecutorID)
                .Parameters.AddWithValue("@OutputName", Libs.JS_OutputName)
                .ExecuteNonQuery()
            End With

            ' Result becomes True only after ExecuteNonQuery returns. Any exception shows its
            ' message and leaves it False.
            Result = True
        Catch ex As Exception
            Libs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _OpenConn.Close()
            _OpenConn.Dispose()
            _Sql.Dispose()
        End Try

        Return Result
    End Function
End Class
