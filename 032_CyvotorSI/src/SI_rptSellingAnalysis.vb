''' <summary>
''' Builds a selling-analysis report from the filters chosen on the form. Load fills the filter
''' controls and enables printing. On print, every filter is copied into one JS_MenuRun object, and
''' the branch and item-group selections are saved under its SessionID. RunSP then passes the same
''' values to the SI_rptSellingAnalysis stored procedure. FR.MenuFR.JS_MenuFR receives the object
''' last, whose SQL reads a table named from JS_OutputName.
''' </summary>
Public Class SI_rptSellingAnalysis
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SaleManID2.Data(1, 3)
        CF_ItemList1.Data(0)
        CF_ColorList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .SaleManID = CF_SaleManID2.Text
            .ItemID = CF_ItemList1.Text
            .ColorID = CF_ColorList1.Text
            .IsItemSize = CF_ColorList1.IsSize
            .ItemSize1 = CF_ColorList1.ItemSize1
            .ItemSize2 = CF_ColorList1.ItemSize2
            .iData = JS_iData1.Value
            .iOption = optExp.Value
            ' The summary joins the selected text of the branch, object, salesman, item group and
            ' item filters, in that order; the colour filter is not part of it.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_SaleManID2.TextSelected & _
                CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses the same JS_OutputName that RunSP sends as @OutputName, so the
            ' two must stay in step.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_SI_tmpSellingAnalysis]"
        End With
        ' Each step exits on failure, so the report opens only after both saves and the procedure
        ' succeed.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If Not RunSP(_FR) Then Exit Sub
        FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes; any exception is shown to the user and
    ''' False is returned.
    ''' </summary>
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim _Cmd As New SqlClient.SqlCommand
        Dim _Cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())
        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingAnalysis"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@ColorID", _FR.ColorID)
                .Parameters.AddWithValue("@IsSize", _FR.IsItemSize)
                .Parameters.AddWithValue("@ItemSize1", _FR.ItemSize1)
                .Parameters.AddWithValue("@ItemSize2", _FR.ItemSize2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block closes and disposes the connection and command on both success and
            ' failure.
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try
    End Function
End Class
