' Lets the user set period, branch, object, item and item-group filters, then builds and shows a
' comparison report. On print, the filters are gathered into one JS_MenuRun, the branch and
' item-group selections are saved under its session ID, and the OM_rptProcessingTrial stored
' procedure is run. MenuFR shows the report only after all three steps succeed, and it reads the
' table named in the SQL property.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR

Public Class OM_rptProcessingCompared

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The detail option picks the report layout; for example, MenuID "X" with option 1
            ' gives "X.1".
            .ReportID = MenuID & "." & optDetail.Value.ToString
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
            .iOption = optDetail.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The same JS_OutputName is passed to the procedure as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_OM_tmpProcessingTrial]"
        End With

        ' Branch and item-group choices are not passed as procedure parameters, only saved under
        ' SessionID, so a failed save stops the print before anything runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Return

        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' This stays False unless ExecuteNonQuery returns, so any exception shows a message and
        ' blocks the report.
        RunSP = False
        Dim comm As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With comm
                .Connection = cnn
                ' A timeout of zero lets the procedure run without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptProcessingTrial"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iDetail", _FR.iOption)

                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection is closed on both success and failure.
            cnn.Close()
            cnn.Dispose()
            comm.Dispose()
        End Try
    End Function
 
End Class
