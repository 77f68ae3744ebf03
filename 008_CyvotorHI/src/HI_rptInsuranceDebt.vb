' Lets the user choose a period range, employee, branches and departments, then prints a report
' from them. On load the pickers are filled and both period bounds default to the HR setup's
' current period. Printing builds a JS_MenuRun and saves the branch and department selections
' under its RowID. It then runs the HI_rptInsuranceDebt stored procedure, and only if that
' succeeds passes the run to the report viewer.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class HI_rptInsuranceDebt
    Inherits JS_Form
#Region "Private variable"
    Private _HR As New JS_HRSetup
#End Region

#Region "Form Event"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_Period1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1

        JS_ActionBar1.PrintEnable = True

        ' Both bounds start at the same period, so the default range covers one period.
        AP_Period1.PeriodID1 = _HR.PeriodID
        AP_Period1.PeriodID2 = _HR.PeriodID
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "HI"
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .EmployeeID = HR_EmployeeList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = CanPrt
            ' The table name carries JS_OutputName, the same value RunSP passes as @OutputName.
            .SQL = "SELECT * FROM dbo.[z" & Common.JS_OutputName & "_HI_tmpInsuranceDebt]"
        End With

        ' Selections are keyed by RowID, which RunSP sends as @SessionID; a failed save stops
        ' printing before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.RowID) Then Exit Sub
        If Not AP_DepartmentSelect1.Save(_FR.RowID) Then Exit Sub

        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
#End Region

#Region "Private Method"
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean


        Dim bRunSP As Boolean = False

        Dim oCommand As New SqlCommand
        Dim oConnect As New SqlConnection(Common.AP_Code.CNN())
        Try
            oConnect.Open()
            With oCommand
                .Connection = oConnect
                ' Zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HI_rptInsuranceDebt"
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            ' Errors are shown, not rethrown, so the caller only sees False.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oConnect.Close()
            oConnect.Dispose()
            oCommand.Dispose()
        End Try
        Return bRunSP
    End Function
#End Region


End Class
