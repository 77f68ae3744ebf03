' Prints the maintenance-part report. Loading the form fills the asset group, model, asset and
' period filters and enables printing. On print, the chosen filters are packed into a JS_MenuRun.
' The branch selection is saved under its session ID, then RunSP runs the FM_rptMaintenancePart
' stored procedure with the same values. Only when both steps succeed is the run handed to
' MenuFR.JS_MenuFR.
Imports Cyvotor.Libs
Imports Cyvotor.FR


Public Class FM_rptMaintenancePart

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Status = 1

        FM_AssetGrpList1.Data((""))
        FM_ModelList1.Data((""))
        FM_AssetList1.Data((""))
        AP_PeriodDate1.Data((""))

        JS_ActionBar1.PrintEnable = True
    End Sub


    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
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
            ' EntryID carries the asset group and BankID the model; RunSP reads them back as
            ' @AssetGrpID and @ModelID, so both places must change together.
            .EntryID = FM_AssetGrpList1.Text
            .BankID = FM_ModelList1.Text

            ' Display texts are joined without separators in branch, group, model, asset order.
            .OptionText = AP_BranchSelect1.TextSelected & FM_AssetGrpList1.TextSelected & FM_ModelList1.TextSelected & FM_AssetList1.TextSelected
            .CanPrt = CanPrt

            ' The table name uses the same JS_OutputName that RunSP passes as @OutputName.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_FM_tmpMaintenancePart]"
        End With

        ' If either step fails, control jumps to lbExit and no report is shown.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then GoTo lbExit
        If RunSP(_FR) = False Then GoTo lbExit

        Call MenuFR.JS_MenuFR(_FR)


lbExit:
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean

        RunSP = False

        Dim CMD1 As New SqlClient.SqlCommand
        Dim CNN1 As New SqlClient.SqlConnection(Common.AP_Code.CNN)

        Try
            CNN1.Open()
            With CMD1
                .Connection = CNN1
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptMaintenancePart"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)

                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)

                .Parameters.AddWithValue("@AssetGrpID", _FR.EntryID)
                .Parameters.AddWithValue("@ModelID", _FR.BankID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)

                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            ' This line is reached only when ExecuteNonQuery does not throw; any exception shows
            ' its message and leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN1.Close()
            CNN1.Dispose()
            CMD1.Dispose()
        End Try


    End Function
End Class
