' A report form that resets its period and employee pickers on load, then on print builds a
' JS_MenuRun request from the on-screen selections. The request then goes through three steps in
' order: the branch and department selections are saved under its RowID, the HP_rptItemPrivate
' stored procedure runs, and MenuFR.JS_MenuFR receives the request. Any failed step ends the
' print, so the report never runs on stale data.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class HP_rptItemPrivate
    Private Sub HP_rptItemPrivate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The chosen option value is appended to MenuID, so each option selects a separate
            ' report ID.
            .ReportID = MenuID & AP_Option21.Value
            .ModuleID = "HP"
            .RowID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .iOption = AP_Option21.Value
            ' JS_OutputName is also passed to the procedure as @OutputName, so this table name
            ' must match the one the procedure fills.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HP_tmpItemPrivate]"
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
        End With
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub
        If Not RunSP(_FR) Then Exit Sub
        MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bReturn As Boolean = False
        Dim CMD As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With CMD
                .Connection = CNN
                ' A timeout of zero makes ADO.NET wait without limit for the procedure to finish.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptItemPrivate"
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                ' This is the same RowID the branch and department selections were saved under.
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bReturn = True
        Catch ex As Exception
            ' The error is shown and False is returned, so the caller stops before opening the
            ' report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close() : CNN.Dispose() : CMD.Dispose()
        End Try
        Return bReturn
    End Function

End Class
