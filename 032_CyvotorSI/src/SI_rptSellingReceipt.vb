''' <summary>
''' A report form for selling receipts. On load it fills the period, object and salesperson pickers
''' and enables printing. Print gathers the chosen filters into a Libs.JS_MenuRun and saves the
''' branch selection under its session ID. It then runs the stored procedure SI_rptSellingReceipt
''' with those values, and shows the report only when that call succeeds.
''' </summary>
Public Class SI_rptSellingReceipt

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SalesList1.Data(1, 3)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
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
            .SaleManID = CF_SalesList1.Text
            .iData = JS_iData1.Value
            ' The three selected texts are joined with no separator between them.
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_SalesList1.TextSelected

            .CanPrt = CanPrt

            ' The table name is "z", then JS_OutputName, then "_SI_tmpSellingReceipt". The same
            ' JS_OutputName is passed to the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" + Libs.Common.JS_OutputName + "_SI_tmpSellingReceipt]"
        End With

        ' The branch selection is saved before the procedure runs. A False result stops printing
        ' before any SQL is run.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False

        Dim sSQL As New System.Data.SqlClient.SqlCommand
        Dim Cnn As New System.Data.SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Try
            Cnn.Open()
            With sSQL
                .Connection = Cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingReceipt" 'Tên:Store 

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@SaleManID", _FR.SaleManID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)

                .ExecuteNonQuery()

            End With
            ' This is reached only when ExecuteNonQuery did not throw. Any exception shows its
            ' message and leaves the result False.
            RunSP = True
        Catch Ex As Exception
            Libs.Subs.JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both the success and the error path, so the connection and command are
            ' released either way.
            Cnn.Close()
            Cnn.Dispose()
            sSQL.Dispose()
        End Try
    End Function

End Class
