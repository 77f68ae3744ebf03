' Runs the nearest-selling report. On load the form enables printing. On print it collects the
' branch, item group and item choices and saves the branch and group selections under the session
' ID. It then runs the SI_rptSellingNearest stored procedure and opens the report viewer on a
' table named from JS_OutputName. The viewer opens only if both saves and the procedure succeed.
Imports Cyvotor.FR.MenuFR
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Public Class SI_rptSellingNearest

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

#Region "1.2 PRINT"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value RunSP sends as @OutputName, so the
            ' query and the procedure refer to one table.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingNearest]"
        End With

        ' A failed save of either selection stops the print before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If Not RunSP(_FR) Then Exit Sub

        MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim Comm As New SqlClient.SqlCommand
        Dim Conn As New SqlClient.SqlConnection(AP_Code.CNN)

        Try
            Conn.Open()
            With Comm
                .Connection = Conn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingNearest"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            ' This line is reached only when ExecuteNonQuery returns without error. Any exception,
            ' including a failed Open, shows its message and leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Conn.Close()
            Conn.Dispose()
            Comm.Dispose()
        End Try

    End Function
#End Region
End Class
