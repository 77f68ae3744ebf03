' A print form for a production trial report that gathers period, branch, object, creator, SO, PM
' and filter choices. On print it fills a JS_MenuRun from those controls and saves the branch
' selection under the session ID. It then runs a stored procedure, and only if that succeeds does
' it open the report that reads the procedure's output table.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class PM_rptProductionTrialM
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "PM"
            .ReportID = MenuID
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .CreatorID = AP_UserList1.Text
            .iOption = optFillter.Value
            ' The five selected-text values are joined with no separator.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & AP_ListSO1.TextSelected & AP_ListPM1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value sent as @OutputName, so the report
            ' reads the table that the procedure filled.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PM_tmpProductionMTrial]"
        End With

        ' If the branch selection cannot be saved for this session, printing stops before the
        ' procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Public Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim Cmd As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Try
            Cnn.Open()
            With Cmd
                .Connection = Cnn
                ' Zero disables the command timeout, so a long report run is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_rptProductionMTrial"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                ' The SO and PM filters come straight from their controls, because _FR carries no
                ' fields for them.
                .Parameters.AddWithValue("@SOID", AP_ListSO1.Text)
                .Parameters.AddWithValue("@PMID", AP_ListPM1.Text)
                .Parameters.AddWithValue("@iFillter", optFillter.Value)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try
    End Function

End Class
