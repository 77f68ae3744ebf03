''' <summary>
''' Gathers report filters from the form, runs a stored procedure with them, and opens the report
''' viewer on the resulting output table. Load seeds the filter controls and enables printing. Print
''' builds one run object, saves the branch and item-group selections under its session ID, then
''' calls RunSP, and shows the report only if every step succeeds.
''' </summary>
Public Class PM_rptProductionEIMaterial
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    ''' <summary>
    ''' Either save returning False stops the run before the procedure executes.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "PM"
            .ReportID = Me.MenuID
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = optFillter.Value
            ' The four selected texts are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The same JS_OutputName is passed to the procedure as @OutputName, so the query and
            ' the procedure share one table name.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_PM_tmpProductionEIMaterial]"
        End With
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Public Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim bRet As Boolean = False
        Dim _Comm As New SqlClient.SqlCommand()
        Dim _Conn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Try
            _Conn.Open()
            With _Comm
                .Connection = _Conn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionEIMaterial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only after ExecuteNonQuery returns; any exception shows its message
            ' and leaves the result False.
            bRet = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection and command are always
            ' released.
            _Conn.Close()
            _Conn.Dispose()
            _Comm.Dispose()
        End Try
        Return bRet
    End Function
End Class
