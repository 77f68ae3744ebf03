' Prints an insurance payment report for a chosen period and branches. Loading clears the period
' picker and enables printing; a print click fills a JS_MenuRun, saves the branch choice under its
' RowID, runs a stored procedure, and only then opens the report, which reads a table named from
' JS_OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class HI_rptInsurancePayment

    Private Sub HI_rptInsurancePayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As JS_MenuRun = New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "HI"
            .RowID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = Me.CanPrt
            .SQL = "SELECT * FROM dbo.[z" & JS_OutputName & "_HI_tmpInsurancePayment]"
        End With
        ' A failed branch save stops here, so the procedure never runs.
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim Result As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero disables the timeout, so a long report waits rather than failing.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptInsurancePayment"
                ' Only the first period goes to the procedure; the second period and both dates
                ' reach just the report run.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Result = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return Result
    End Function

End Class
