''' <summary>
''' Gathers branch, asset group, model, asset and period filters, then on print runs the
''' FM_rptMaintenanceResult stored procedure and passes the filled JS_MenuRun to
''' FR.MenuFR.JS_MenuFR. Saving the branch, running the procedure and showing the report happen in
''' that order, and a failure in either of the first two stops the rest.
''' </summary>
Public Class FM_rptMaintenanceResult
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = 1
        FM_AssetGrpList1.Data("")
        FM_ModelList1.Data("")
        FM_AssetList1.Data("")
        AP_PeriodDate1.Data("")

        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FM"
            .SessionID = RowID
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FM_AssetList1.Text
            ' EntryID carries the asset group and BankID the model; RunSP reads them back from
            ' these fields as @AssetGrpID and @ModelID.
            .EntryID = FM_AssetGrpList1.Text 'AssetGroup
            .BankID = FM_ModelList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & FM_AssetGrpList1.TextSelected & FM_ModelList1.TextSelected & FM_AssetList1.TextSelected
            .CanPrt = CanPrt
            ' All three queries name tables built from the same Libs.JS_OutputName that RunSP
            ' passes as @OutputName.
            .SQL = "SELECT * FROM [z" & Libs.JS_OutputName & "_FM_tmpMaintenanceResult1]"
            .SQL1 = "SELECT * FROM [z" & Libs.JS_OutputName & "_FM_tmpMaintenanceResult2]"
            .SQL2 = "SELECT * FROM [z" & Libs.JS_OutputName & "_FM_tmpMaintenanceResult]"
        End With

        ' Save gets the same SessionID that RunSP later sends as @SessionID.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub

        If Not RunSP(_FR) Then Exit Sub

        FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery returns without an exception; on error the message is
        ' shown and the caller stops.
        RunSP = False
        Dim _cmd As New SqlClient.SqlCommand
        Dim _CNN As New SqlClient.SqlConnection(Libs.AP_Code.CNN)
        Try
            _CNN.Open()

            With _cmd
                .Connection = _CNN
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptMaintenanceResult"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@AssetGrpID", _FR.EntryID)
                .Parameters.AddWithValue("@ModelID", _FR.BankID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@OutputName", Libs.JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            Libs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Also runs after Return True, so the connection is closed on both paths.
            _CNN.Close()
            _CNN.Dispose()
            _cmd.Dispose()
        End Try
    End Function
End Class
