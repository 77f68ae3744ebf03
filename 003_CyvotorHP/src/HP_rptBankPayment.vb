' Bank payment report form. On Print, it collects the period, bank, branch, department and option
' choices into a JS_MenuRun and saves the branch and department selections under its RowID. It
' then runs the HP_rptBankPayment stored procedure. Only when that procedure succeeds is the
' JS_MenuRun passed to MenuFR.JS_MenuFR. Its SQL names a table built from the same JS_OutputName
' that the procedure receives as @OutputName.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports Cyvotor.ALL
Public Class HP_rptBankPayment
    Private Sub HP_rptBankPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_BankList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim M As New JS_MenuRun
        With M
            .ReportID = MenuID
            .ModuleID = "HP"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .BankID = CF_BankList1.Text
            .iOption = AP_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
            ' Doubling "]" keeps the bracketed name intact; an output name of ab]c gives
            ' dbo.[zab]]c_HP_tmpBankPayment].
            .SQL = "SELECT * FROM dbo.[z" & Replace(JS_OutputName, "]", "]]") & "_HP_tmpBankPayment]"
        End With
        ' A failed save of either selection stops printing before the procedure runs; both saves
        ' use the RowID that is later sent as @SessionID.
        If AP_BranchSelect1.Save(M.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(M.RowID) = False Then Exit Sub
        If RunSP(M) Then MenuFR.JS_MenuFR(M)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As SqlConnection = New SqlConnection(AP_Code.CNN)
        Dim bResult As Boolean = False
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero removes the command timeout, so a long report run waits without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptBankPayment"
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@BankID", _FR.BankID)
                ' Only option value 2 sends True; any other value sends False.
                .Parameters.AddWithValue("@IsAdvance", IIf(_FR.iOption = 2, True, False))
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bResult = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, releasing the connection and the command.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return bResult
    End Function
End Class
