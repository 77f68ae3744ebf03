' A report form for salary averages: the user picks a period range, employee, branch and
' department, and clicking print builds a run descriptor. The descriptor's new row ID also serves
' as the session ID. Print first saves the branch and department selections under that ID, then
' runs the HP_rptSalaryAVG stored procedure with it. The report viewer then opens a query on a
' table whose name is built from JS_OutputName, which the procedure also receives.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL
Imports Cyvotor.FR


Public Class HP_rptSalaryAVG

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_Period1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub


    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "HP"
            .RowID = JS_NewID()
            ' Reusing RowID as SessionID makes the saved selections and the procedure's @SessionID
            ' refer to the same run.
            .SessionID = .RowID
            .ReportID = MenuID
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HP_tmpSalaryAVG]"
            .OptionText = AP_BranchSelect1.TextSelected + AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
        End With

        ' If either selection fails to save, the procedure is not run and no report opens.
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub

        If RunSP(_FR) = True Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        ' The result stays False unless ExecuteNonQuery completes, and errors are shown in a
        ' message rather than thrown.
        RunSP = False
        Dim _Cmd As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN())

        Try
            _Cnn.Open()
            With _Cmd
                ' A CommandTimeout of 0 means no time limit, so long procedure runs are not cut
                ' off.
                .Connection = _Cnn : .CommandTimeout = 0 : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptSalaryAVG"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@IsOH", chkIsOH.Checked)
                .Parameters.AddWithValue("@IsOT", chkIsOT.Checked)
                .Parameters.AddWithValue("@IsON", chkIsON.Checked)
                .Parameters.AddWithValue("@IsOW", chkIsOW.Checked)
                ' @IsWorking is True only when the option's value is 2; any other value sends
                ' False.
                .Parameters.AddWithValue("@IsWorking", IIf(JS_Option21.Value = 2, True, False))
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the call succeeds or fails.
            _Cnn.Close() : _Cnn.Dispose() : _Cmd.Dispose()
        End Try
    End Function

End Class
