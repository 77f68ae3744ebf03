' Lets the user pick a year plus branch, department and employee filters, then prints a yearly PIT
' report. On print, the branch and department selections are saved under the run's RowID, and a
' stored procedure fills a temporary table for that year. A report is then opened that reads the
' same table. The report only opens if both saves and the procedure succeed.
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class HI_rptPITYearly

    Private Sub HI_rptPITYearly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
        ' Years before 2013 cannot be chosen; no thousands separator, so 2024 shows as "2024", not
        ' "2,024".
        nudYear.Minimum = 2013
        nudYear.ThousandsSeparator = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New JS_MenuRun
        With FR
            .ReportID = MenuID
            .ModuleID = "HI"
            .RowID = RowID
            ' Both years are the same value because the report covers one year.
            .Year1 = CType(nudYear.Value, Int32)
            .Year2 = CType(nudYear.Value, Int32)

            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .OptionText = AP_BranchSelect1.TextSelected + AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
            ' The table name must match the @OutputName passed in RunSP; JS_OutputName "X" reads
            ' dbo.[zX_HI_tmpPITYearly].
            .SQL = "SELECT * FROM dbo.[z" + JS_OutputName + "_HI_tmpPITYearly]"
        End With
        ' A failed save stops printing before the procedure runs.
        If AP_BranchSelect1.Save(FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(FR.RowID) = False Then Exit Sub
        If RunSP(FR) = True Then Global.Cyvotor.FR.MenuFR.JS_MenuFR(FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim nRet = False
        'Day vao bang tam
        Dim oSqlCmd As New SqlCommand
        Dim CNNString As String = AP_Code.CNN
        Dim SqlCnn As New SqlConnection(CNNString)
        Try
            SqlCnn.Open()
            With oSqlCmd
                .Connection = SqlCnn
                ' Zero disables the timeout, so a long run is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptPITYearly"
                .Parameters.AddWithValue("@Year", _FR.Year1)

                ' Branch and department are not passed as parameters; they were saved under this
                ' same RowID before the call.
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            nRet = True
        Catch ex As Exception
            ' On error the message is shown and False is returned, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCnn.Close()
            SqlCnn.Dispose()
            oSqlCmd.Dispose()
        End Try
        Return nRet
    End Function
End Class
