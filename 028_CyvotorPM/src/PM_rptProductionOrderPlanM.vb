' Runs a production order plan report from the filters on this form. Load fills the period,
' object, item, stage and user pickers. Print copies their values into a JS_MenuRun and saves the
' branch and item group selections under its session ID. It then runs the stored procedure and
' opens the report only if that succeeds. The procedure gets the output name, and the report's SQL
' reads a table whose name is built from that same name, so the two must stay in step.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class PM_rptProductionOrderPlanM


    Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        AP_PeriodDate1.Date1() = Today
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        CF_StageList1.Data("")
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable() = True
    End Sub

   
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .ColorID = CF_StageList1.Text
            .CreatorID = AP_UserList1.Text
            .iOption = optFillter.Value

            .OptionText = AP_BranchSelect1.TextSelected & _
            CF_ObjectList1.TextSelected & _
            AP_UserList1.TextSelected & _
            CF_ItemGrpSelect1.TextSelected & _
             CF_ItemList1.TextSelected & _
            CF_StageList1.TextSelected

            .CanPrt = CanPrt
            ' The table name is "z" plus JS_OutputName plus a fixed suffix, and RunSP sends the
            ' same JS_OutputName as @OutputName.
            .SQL = "SELECT * FROM [" + "z" & Common.JS_OutputName & "_PM_tmpProductionOrderPlanM" & "]"
        End With
        ' Branch and item group filters are not passed as procedure parameters; they are stored
        ' under the session ID, and a failed save stops printing before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean

        Dim _RunSP As Boolean = 0
        Dim _cn As New SqlConnection(AP_Code.CNN)
        Dim _cmd As New SqlCommand
        Try
            _cn.Open()
            With _cmd
                .Connection = _cn
                ' A timeout of zero makes the command wait without limit for the procedure to
                ' finish.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionOrderPlanM"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@MItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                ' The stage picker's value travels in the ColorID field.
                .Parameters.AddWithValue("@StageID", _FR.ColorID)

                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            _RunSP = 1
        Catch ex As Exception
            ' Any failure, including opening the connection, is shown to the user and leaves the
            ' result False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _cn.Close()
            _cn.Dispose()
            _cmd.Dispose()
        End Try
        Return _RunSP
    End Function

End Class
