' Collects a date period, object, item and branch, item-group and store filters, then produces a
' report from them. On print, the chosen values are packed into a JS_MenuRun, and the branch,
' item-group and store selections are saved under its SessionID. RunSP then runs the
' OM_rptObjectStoreEnd stored procedure. The report viewer opens only if every save and the
' procedure succeed, and it reads its rows from a table named from JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data.SqlClient
Partial Public Class OM_rptObjectStoreEnd5
    Inherits JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim rpt As New JS_MenuRun
        With rpt
            ' The option value is appended to the menu ID, so menu "M" with option 2 gives "M.2".
            .ReportID = MenuID & "." & JS_Option21.Value.ToString
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = JS_iData1.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The same JS_OutputName is passed to the procedure as @OutputName, so the table named
            ' here and the procedure's output must stay in step.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_OM_tmpObjectStoreEnd]"
        End With
        ' A failed save stops printing here, so the procedure never runs with partly saved
        ' selections.
        If Not AP_BranchSelect1.Save(rpt.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(rpt.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(rpt.SessionID) Then Exit Sub


        If RunSP(rpt) Then MenuFR.JS_MenuFR(rpt)
    End Sub
    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim m_bRunSP As Boolean = False

        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A value of 0 removes the command timeout, so a long run waits without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptObjectStoreEnd"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only Date2 is sent, as @Date; Date1 and the period IDs reach only the viewer.
                .Parameters.AddWithValue("@Date", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iStore", "(5)")
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            ' This is reached only if ExecuteNonQuery returns; any exception leaves False, so
            ' PrintClick skips the viewer.
            m_bRunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return m_bRunSP
    End Function

End Class
