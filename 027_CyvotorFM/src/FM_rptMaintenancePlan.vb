' Prints a maintenance plan report by collecting the period, branch, asset group, model and asset
' filters into a JS_MenuRun, saving the branch selection under the session ID, then running the
' FM_rptMaintenancePlan stored procedure. The report viewer opens only if both steps succeed. Its
' three SELECT statements read tables whose names come from the same JS_OutputName that is passed
' to the procedure.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Partial Public Class FM_rptMaintenancePlan

    Private Sub Me_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = 1
        FM_AssetGrpList1.Data("")
        FM_ModelList1.Data("")
        FM_AssetList1.Data("")
        AP_PeriodDate1.Data("")
        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun
        With FR
            .ReportID = MenuID 'MenuID get from JS_Form
            .ModuleID = "FM"
            .SessionID = RowID
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .BranchID = AP_BranchSelect1.Text
            ' RunSP reads these fields back: ItemID as @AssetID, EntryID as @AssetGrpID and BankID
            ' as @ModelID.
            .ItemID = FM_AssetList1.Text
            .EntryID = FM_AssetGrpList1.Text
            .BankID = FM_ModelList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & FM_AssetGrpList1.TextSelected & FM_ModelList1.TextSelected & FM_AssetList1.TextSelected
            .CanPrt = CanPrt

            ' Doubling "]" keeps the name inside the brackets, so an output name of a]b gives
            ' [za]]b_FM_tmpMaintenancePlan1].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_FM_tmpMaintenancePlan1]"
            .SQL1 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_FM_tmpMaintenancePlan2]"
            .SQL2 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_FM_tmpMaintenancePlan]"
        End With
        ' A failed branch save ends the click before the procedure runs.
        If Not AP_BranchSelect1.Save(FR.SessionID) Then Return
        If RunSP(FR) Then Cyvotor.FR.MenuFR.JS_MenuFR(FR)

    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        Dim conn As New SqlClient.SqlConnection(AP_Code.CNN())
        Try
            conn.Open()
            With cmd
                .Connection = conn
                ' Zero lets a long report run without a command timeout.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptMaintenancePlan"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)

                .Parameters.AddWithValue("@AssetGrpID", _FR.EntryID)
                .Parameters.AddWithValue("@ModelID", _FR.BankID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)

                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch Err As Exception
            ' On error the message is shown and control falls through to Return False, so no
            ' report opens.
            JS_sErrShow(Err.Message, "Thông báo lỗi ...")
        Finally
            ' Finally runs even after Return True.
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
        Return False
    End Function

End Class
