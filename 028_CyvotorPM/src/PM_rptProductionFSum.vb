' Runs a production report: loading fills the filter lists, and printing builds a run descriptor
' from the filters. The branch and item-group selectors are saved under its session ID, stopping
' if either returns False. Next it executes a stored procedure and opens the report viewer only if
' that call succeeds. The viewer's query and the procedure both use JS_OutputName, so they point
' at the same temporary table.
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Public Class PM_rptProductionFSum
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        CF_StageList1.Data("")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#Region "Event click lưu - xóa- Save"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' The stage selection travels in the ColorID field and reaches the procedure as @StageID.
        ' OptionText joins the selectors' displayed texts.
        Dim _FR As New JS_MenuRun With {.ModuleID = "PM", .ReportID = MenuID, .SessionID = RowID, .PeriodID1 = AP_PeriodDate1.PeriodID1, .PeriodID2 = AP_PeriodDate1.PeriodID2, .Date1 = AP_PeriodDate1.Date1, .Date2 = AP_PeriodDate1.Date2, .BranchID = AP_BranchSelect1.Text, .ObjectID = CF_ObjectList1.Text, .ItemID = CF_ItemList1.Text, .ColorID = CF_StageList1.Text, .iOption = optFillter.Value, .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_ListSO1.TextSelected & AP_ListPM1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected, .CanPrt = CanPrt, .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionReportF]"}

        ' A False result from either save ends the click with no report and no message.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes without an exception; any error is shown to
    ''' the user and the result stays False.
    ''' </summary>
    Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim CMD As New SqlClient.SqlCommand
        Dim CNN As SqlClient.SqlConnection = Nothing
        Try
            CNN = New SqlClient.SqlConnection(Common.AP_Code.CNN)
            CNN.Open()
            With CMD
                .Connection = CNN
                ' A timeout of 0 lets the command wait indefinitely.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionReportF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                ' The SO and PM filters are read straight from their controls rather than from
                ' _FR.
                .Parameters.AddWithValue("@SOID", AP_ListSO1.Text)
                .Parameters.AddWithValue("@PMID", AP_ListPM1.Text)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@StageID", _FR.ColorID)
                .Parameters.AddWithValue("@IsTP", chkIsTP.Checked)
                .Parameters.AddWithValue("@IsBTP", chkIsBTP.Checked)
                .Parameters.AddWithValue("@IsPL", chkIsPL.Checked)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' CNN is still Nothing if the connection constructor threw.
            If CNN IsNot Nothing Then
                CNN.Close()
                CNN.Dispose()
            End If
            CMD.Dispose()
        End Try
    End Function
#End Region
End Class
