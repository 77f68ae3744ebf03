' Collects report filters on a form and prints the selling order plan. On load, the filter
' controls are filled and printing is enabled. On print, the filters go into a JS_MenuRun object.
' The branch and item-group selections are then saved under its session ID, and RunSP executes the
' stored procedure. The object is handed to MenuFR.JS_MenuFR only if every step succeeds.
Imports System.Data.SqlClient
Imports Cyvotor.FR.MenuFR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Common.AP_Code
Public Class SI_rptSellingOrderPlan

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AP_PeriodDate1.Data("")
        AP_PeriodDate1.Date1 = Today
        CF_ObjectList1.Data(1, 1)
        CF_ItemList1.Data(0)
        ' The filter string limits the user list to rows with IsGroup=0.
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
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
            .ItemID = CF_ItemList1.Text
            .CreatorID = AP_UserList1.Text
            .iOption = 0
            ' The item-group selection only appears in this caption text and is stored by SaveN
            ' below; it is not set as its own field.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt

            ' The same JS_OutputName is passed to the procedure as @OutputName, so the query and
            ' the procedure use one output name.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingOrderPlan]"
        End With
        ' Each step exits on False, so nothing later runs after a failed save or procedure call.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If Not RunSP(_FR) Then Exit Sub
        MenuFR.JS_MenuFR(_FR)

    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Run As Boolean = False
        Dim Comm As New SqlCommand
        Dim Conn As New SqlConnection(AP_Code.CNN())
        Try
            Conn.Open()
            With Comm
                .Connection = Conn
                ' A timeout of 0 removes the time limit, so a long procedure run is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_rptSellingOrderPlan"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the dates are sent here; PeriodID1, PeriodID2 and BranchID are not
                ' procedure parameters.
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Run = True
        Catch ex As Exception
            ' On any error the message is shown and _Run stays False, which stops the print flow.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Conn.Close()
            Conn.Dispose()
            Comm.Dispose()
        End Try
        Return _Run
    End Function

End Class
