' Builds the processing detail report. On load the period, object and item lists are filled. The
' print click gathers the choices and saves the branch and item group selections under the session
' ID. It then runs the OM_rptProcessingDetail procedure, and only if that succeeds it opens the
' viewer on the table named from JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.FR

''' <summary>
''' Movements of the processing goods of the objects over the period (OM_rptProcessingDetail).
''' </summary>
Public Class OM_rptProcessingDetail

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim MenuRun As New JS_MenuRun
        With MenuRun
            ' The layout follows the chosen option: with optDetail at 1, ReportID becomes MenuID &
            ' ".1", and the same value goes to the procedure as @iDetail.
            .ReportID = MenuID & "." & optDetail.Value.ToString
            .ModuleID = "OM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .iData = CByte(JS_iData1.Value)
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ItemID = CF_ItemList1.Text
            .iOption = CInt(optDetail.Value)
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Reads the table named from JS_OutputName, the same name RunSP passes as @OutputName,
            ' so the two must agree.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_OM_tmpProcessingDetail]"
        End With

        ' The selections are stored under the session ID that RunSP sends as @SessionID; if either
        ' save fails, the procedure never runs.
        If AP_BranchSelect1.Save(MenuRun.SessionID) = False Then Return
        If CF_ItemGrpSelect1.SaveN(MenuRun.SessionID) = False Then Return
        If RunSP(MenuRun) Then MenuFR.JS_MenuFR(MenuRun)
    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim CMD As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN())
        Try
            CNN.Open()
            With CMD
                .Connection = CNN
                ' Zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "OM_rptProcessingDetail"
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
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
    End Function
End Class
