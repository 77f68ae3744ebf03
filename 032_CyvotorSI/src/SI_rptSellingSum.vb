' Collects selling-summary filters, runs the SI_rptSellingSum stored procedure with them, then
' opens the report on its output. Load fills the filter controls and enables printing. A print
' click builds one JS_MenuRun, saves the branch and item-group selections under its session id,
' runs the procedure, and opens the report only when the procedure succeeded.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common

Public Class SI_rptSellingSum

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_ItemList1.Data(0)
        CF_SaleManID2.Data(1, 3)

        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "SI"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            .BranchID = AP_BranchSelect1.Text
            .iData = CByte(JS_iData1.Value)
            .ObjectID = CF_ObjectList1.Text
            .SaleManID = CF_SaleManID2.Text
            .ItemID = CF_ItemList1.Text
            .iOption = optExp.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & _
                          CF_SaleManID2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
            ' The report reads from a table named with JS_OutputName, the same value RunSP passes
            ' as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingSum]"
        End With

        ' If either save returns False, the print stops before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim _Comm As New SqlCommand, _Conn As New SqlConnection(AP_Code.CNN())
        Try
            _Conn.Open()
            With _Comm
                .Connection = _Conn
                ' Zero means no timeout, so a long report query is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingSum"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                ' When iPri is 2 the current user's id is passed; otherwise the "%" string is
                ' passed.
                .Parameters.AddWithValue("@UserID", IIf(iPri = 2, JS_UserID, "%"))
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only after ExecuteNonQuery returns. An exception shows its message instead
            ' and leaves the result False, so no report opens.
            _Return = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, releasing the connection and the command.
            _Conn.Close()
            _Conn.Dispose()
            _Comm.Dispose()
        End Try
        Return _Return

    End Function


End Class
