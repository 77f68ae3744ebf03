Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

''' <summary>
''' Time Card [TY01]: the days of each employee from Date1 to Date2, filled by HT_rptTimeCard into
''' [z&lt;OutputName&gt;_HT_tmpTimeCard].
''' </summary>
Public Class HT_rptTimeCard
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Loads the employee picker, whose Text becomes the @EmployeeID filter.
        HR_EmployeeList1.Data("")
        AP_PeriodDate1.Data("")

        ' Status 1 leaves the form ready to print, and Print is enabled only with the print right.
        Status = 1
        JS_ActionBar1.PrintEnable = CanPrt
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The form's RowID is the session. The branch and department choices are saved under
            ' it below, and the same value goes to the procedure as @SessionID.
            .SessionID = RowID
            .ReportID = MenuID
            .ModuleID = "HT"
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            ' The card covers Date1 to Date2 of the period picker; the period ids travel only to
            ' the report.
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .CanPrt = CanPrt
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & HR_EmployeeList1.TextSelected
            ' The report reads the table the procedure fills, whose name holds the user's output
            ' name.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HT_tmpTimeCard]"
        End With
        ' If either choice fails to save, printing stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim sqlCmd As New SqlCommand
        Dim sqlConn As New SqlConnection(AP_Code.CNN)
        Try
            sqlConn.Open()
            With sqlCmd
                .Connection = sqlConn
                ' Zero removes the client timeout for a long fill.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HT_rptTimeCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' The preview opens only when this is reached.
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Function
End Class
