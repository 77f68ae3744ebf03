' Sets up an account-offset report form and runs it on print. On print, it fills a JS_MenuRun with
' the period, branch, data and option values. It then saves the branch and both account selections
' under that session ID, and a failed save stops the print. Next it runs the GJ_rptAccountOffset
' stored procedure. Only if the procedure succeeds is the request passed to MenuFR.JS_MenuFR.
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Public Class GJ_rptAccountOffset
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CF_AccountSelect2.CFID = "AcctID"
        AP_PeriodDate1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "GJ"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .iOption = 0
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_AccountSelect2.TextSelected
            .CanPrt = CanPrt
            ' The table name uses JS_OutputName, the same value RunSP passes as @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_GJ_tmpAccountOffset]"
        End With

        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect2.Save(_FR.SessionID) = False Then Exit Sub
        '3. Run Report
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery finishes without an exception; any error is shown to
    ''' the user and leaves False.
    ''' </summary>
    Public Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets the command run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptAccountOffset"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
