' Collects a period, branch, object, item, item group, stage and filter choices, then builds the
' production report when the user prints. The print handler fills a JS_MenuRun, saves the branch
' and item-group selections under its SessionID, runs the stored procedure through RunSP, and only
' then calls MenuFR.JS_MenuFR. A failure at any step ends the print. The report's SQL and the
' procedure's @OutputName both use JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient
Imports Cyvotor.ALL.Common


Public Class PM_rptProductionFDetail
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")

        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        CF_StageList1.Data("")

        Status = 1

        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun

        With FR
            .ModuleID = "PM"
            .ReportID = MenuID
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            ' The stage selection travels in ColorID, and RunSP passes it on as @StageID.
            .ColorID = CF_StageList1.Text
            .iOption = optFillter.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_ListSO1.TextSelected & AP_ListPM1.TextSelected & _
                          CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected & CF_StageList1.TextSelected
            .CanPrt = CanPrt
            ' The table name is built from JS_OutputName, the same value RunSP sends as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionReportF]"
        End With

        ' Both selections are saved under the session before the procedure is called, and it is
        ' called only if both saves succeed.
        If Not AP_BranchSelect1.Save(FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(FR.SessionID) Then Exit Sub

        If Not RunSP(FR) Then Exit Sub

        MenuFR.JS_MenuFR(FR)
    End Sub

    ''' <summary>
    ''' Returns True only when the procedure call finishes without an exception. Otherwise the
    ''' message is shown and False is returned.
    ''' </summary>
    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Bool As Boolean = False

        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionReportF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                ' The sales order and PM choices are read straight from their controls, not from
                ' _FR.
                .Parameters.AddWithValue("@SOID", AP_ListSO1.Text)
                .Parameters.AddWithValue("@PMID", AP_ListPM1.Text)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@StageID", _FR.ColorID)
                .Parameters.AddWithValue("@IsTP", chkIsTP.Checked)
                .Parameters.AddWithValue("@IsBTP", chkIsBTP.Checked)
                .Parameters.AddWithValue("@IsPL", chkIsPL.Checked)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With

            _Bool = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the call failed, so the connection and command are always
            ' released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try

        Return _Bool
    End Function
End Class
