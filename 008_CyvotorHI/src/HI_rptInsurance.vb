' Runs the insurance report: the print handler packs the chosen period, employee, branch and
' department into a JS_MenuRun and saves the branch and department selections under its RowID.
' RunSP then fills a temporary table through the HI_rptInsurance stored procedure, and the report
' is shown from that table.
Imports Cyvotor.Libs

Public Class HI_rptInsurance
    Private Sub HI_rptInsurance_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")

        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "HI"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1

            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .EmployeeID = HR_EmployeeList1.Text
            .OptionText = AP_BranchSelect1.TextSelected + AP_DepartmentSelect1.TextSelected

            .CanPrt = CanPrt
            ' Doubling ] keeps the output name inside the bracketed identifier, so an output name
            ' a]b gives dbo.[za]]b_HI_tmpInsurance].
            .SQL = "SELECT * FROM dbo.[z" & Replace(JS_OutputName, "]", "]]") & "_HI_tmpInsurance]"
        End With

        ' If either save fails, printing ends before the procedure runs, so no report is opened
        ' for an incomplete selection.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim SQLCnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim SQLCmd As New SqlClient.SqlCommand

        Try
            SQLCnn.Open()
            With SQLCmd
                .Connection = SQLCnn
                ' Zero means the command waits without any time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptInsurance"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", Cyvotor.Libs.Common.JS_OutputName)

                .ExecuteNonQuery()
            End With
            ' This is reached only when ExecuteNonQuery raised no exception; an error is shown to
            ' the user and leaves the result False.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLCnn.Close()
            SQLCnn.Dispose()
            SQLCmd.Dispose()
        End Try
    End Function
End Class
