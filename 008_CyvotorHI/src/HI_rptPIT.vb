' Runs a PIT report from a form. Loading fills the period and employee pickers and turns printing
' on. Print collects the filters into a JS_MenuRun and saves the branch and department selections
' under its RowID. It then runs stored procedure HI_rptPIT, and only if that succeeds passes the
' request to MenuFR.JS_MenuFR, which reads a table whose name contains Common.JS_OutputName.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.FR

Public Class HI_rptPIT

    Private Sub HI_rptPIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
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
            .EmployeeID = HR_EmployeeList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses the same Common.JS_OutputName that RunSP sends as @OutputName,
            ' tying the report query to what the procedure receives.
            .SQL = "SELECT * FROM dbo.[z" & Common.JS_OutputName & "_HI_tmpPIT]"
        End With
        ' If either Save returns False, printing stops before the procedure runs.
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SQLcmd As New SqlCommand
        Dim SQLconnect As New SqlConnection(Common.AP_Code.CNN)
        Try
            SQLconnect.Open()
            With SQLcmd
                .Connection = SQLconnect
                ' A timeout of 0 means no limit, so a long-running procedure is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptPIT"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                ' Only the first period of the range is sent; PeriodID2 and the dates are not
                ' parameters here.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Finally closes the connection whether the call succeeded or failed.
            SQLconnect.Close()
            SQLconnect.Dispose()
            SQLcmd.Dispose()
        End Try
    End Function
End Class
