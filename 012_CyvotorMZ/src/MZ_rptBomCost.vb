' Lets the user pick a period, branch, item group and item, then builds a report request from
' those choices. The branch and item-group selections are saved under the session ID, then the
' MZ_rptBomCost stored procedure runs, and only if it succeeds is the request handed to the report
' viewer.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports System.EventArgs
Imports System.Windows.Forms.DialogResult

Public Class MZ_rptBomCost

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "MZ"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            .iOption = optMethod.Value
            .IsChecked = optMethod.IsChecked
            .OptionText = AP_BranchSelect1.TextSelected & _
                          CF_ItemGrpSelect1.TextSelected & _
                          CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The procedure gets the same JS_OutputName as @OutputName, so an output name of X
            ' makes the report read [zX_MZ_tmpBomCost].
            .SQL = _
                "SELECT * FROM [z" & JS_OutputName & "_MZ_tmpBomCost]"
        End With

        ' A failed save jumps to BOStop, which skips both the procedure and the report.
        If Not (AP_BranchSelect1.Save(_FR.SessionID)) Then
            GoTo BOStop
        End If

        If Not (CF_ItemGrpSelect1.SaveN(_FR.SessionID)) Then
            GoTo BOStop
        End If

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
BOStop:
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmm As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN())
        Try
            Cnn.Open()
            With Cmm
                .Connection = Cnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "MZ_rptBomCost"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' Only the end period reaches the procedure; PeriodID1 and the dates stay on the
                ' request for the viewer.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID2)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                ' @IsBOM takes the check state of optMethod, while @iOption takes its value.
                .Parameters.AddWithValue("@IsBOM", _FR.IsChecked)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown and the function returns False, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success and on failure alike.
            Cnn.Close() : Cnn.Dispose() : Cmm.Dispose()
        End Try
    End Function
End Class
