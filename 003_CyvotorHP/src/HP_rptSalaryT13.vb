' Builds a report from a stored procedure that is driven by the options on this form. On load, the
' period and employee pickers are filled and printing is enabled. Clicking print packs the
' selections into a JS_MenuRun under one new ID. It then saves the branch and department
' selections under that ID and runs HP_rptSalaryT13. The report is shown only if every step
' succeeds, and it reads the output table whose name is built from JS_OutputName.
#Region "Imports"
Imports System.Data.SqlClient

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs

Imports Cyvotor.FR
Imports Cyvotor.ALL
#End Region

Public Class HP_rptSalaryT13

#Region "Me_Load"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call AP_YearDate1.Data()
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
#End Region

#Region "Nut Click - In"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "HP"
            ' The same new ID serves as RowID and SessionID, so the saved selections, the
            ' procedure's @SessionID and the report all share one key.
            .RowID = Funs.JS_NewID()
            .SessionID = .RowID
            .ReportID = MenuID
            .PeriodID1 = AP_YearDate1.PeriodID1
            .PeriodID2 = AP_YearDate1.PeriodID2
            .Date1 = AP_YearDate1.Date1
            .Date2 = AP_YearDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            ' This table name must match the @OutputName value passed to the procedure in RunSP,
            ' or the report reads a table the procedure did not fill.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HP_tmpSalaryT13]"
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & HR_EmployeeList1.TextSelected & " Hệ số T13: " & nudRate.Value.ToString()
            .CanPrt = CanPrt
        End With
        'Save
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub

        If RunSP(_FR) = True Then
            Call MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Returns True only if ExecuteNonQuery finishes without an exception; otherwise it shows the
    ''' message and returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Boolean As Boolean = False
        Dim s As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Try
            cnn.Open()
            With s
                .Connection = cnn
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptSalaryT13"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@Rate", nudRate.Value)
                .Parameters.AddWithValue("@IsRate12", chkIs12M.Checked)
                .Parameters.AddWithValue("@IsOH", chkIsOH.Checked)
                .Parameters.AddWithValue("@IsOT", chkIsOT.Checked)
                .Parameters.AddWithValue("@IsON", chkIsON.Checked)
                .Parameters.AddWithValue("@IsOW", chkIsOW.Checked)
                .Parameters.AddWithValue("@IsPC", chkIsPC.Checked)
                .Parameters.AddWithValue("@IsBL", chkIsBL.Checked)
                .Parameters.AddWithValue("@IsBH", chkIsBH.Checked)
                .Parameters.AddWithValue("@IsCD", chkIsCD.Checked)
                ' @IsWorking is True only when the option's value is 2.
                .Parameters.AddWithValue("@IsWorking", IIf(JS_Option21.Value = 2, True, False))
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Boolean = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block releases the connection and command whether the call succeeded or
            ' failed.
            cnn.Close()
            cnn.Dispose()
            s.Dispose()
        End Try
        Return _Boolean
    End Function
#End Region

End Class
