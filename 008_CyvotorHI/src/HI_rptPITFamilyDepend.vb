' Collects period, branch, department and option choices; on print it saves the branch and
' department selections under the session row, runs the stored procedure HI_rptPITFamilyDepend to
' fill an output table, then hands the report runner a query over that table. The report opens
' only when both saves and the procedure succeed. Option 1 disables the period picker and sends
' @IsNew as False.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data

Public Class HI_rptPITFamilyDepend
    Private Sub HI_rptPITFamilyDepend_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")

        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "HI"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
            ' Doubling "]" keeps the output name inside the bracketed table name, e.g. "a]b" gives
            ' dbo.[za]]b_HI_tmpPITFamilyDepend].
            .SQL = "SELECT * FROM dbo.[z" & Replace(JS_OutputName, "]", "]]") & "_HI_tmpPITFamilyDepend]"
        End With

        ' A failed selection save stops printing before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub

        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim Result As Boolean = False
        Dim Cmd As New SqlCommand
        Dim CN As New SqlConnection(AP_Code.CNN)
        Try
            CN.Open()
            With Cmd
                .Connection = CN
                ' Zero removes the command timeout, so a long procedure is waited out.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptPITFamilyDepend"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                ' Option 1 maps to False; any other value maps to True.
                .Parameters.AddWithValue("@IsNew", IIf(_FR.iOption = 1, False, True))
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Result = True
        Catch ex As Exception
            ' A failure is shown to the user and leaves Result False, so the report is not opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CN.Close()
            CN.Dispose()
            Cmd.Dispose()
        End Try
        Return Result


    End Function

    Private Sub JS_Option21_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_Option21.ValueChanged
        AP_PeriodDate1.Enabled = IIf(JS_Option21.Value = 1, False, True)
    End Sub
End Class
