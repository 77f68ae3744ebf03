' Builds an item-time report: on print it saves the branch and department choices under the row
' ID, runs the HP_rptItemTime stored procedure to fill an output table, then opens the viewer on
' that table. The load handler fills the period and employee lists and enables printing.
Imports Cyvotor.Libs
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Imports Cyvotor.Libs.Common


Public Class HP_rptItemTime
    Private Sub HP_rptItemTime_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        HR_EmployeeList1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            ' The option value is appended to the menu ID, so each option value gives a different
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
            ' The table name uses JS_OutputName, which is also passed to the procedure as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_HP_tmpItemTime]"
            .OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        ' Either failed save stops printing before the procedure runs.
        If AP_BranchSelect1.Save(_FR.RowID) = False Then Exit Sub
        If AP_DepartmentSelect1.Save(_FR.RowID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

#Region "Run SP "
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery completes; any exception shows its message and
    ''' returns False, so the viewer stays closed.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim kq As Boolean = False
        Dim CMD As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With CMD
                .Connection = CNN
                ' Zero means no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HP_rptItemTime"
                ' Only PeriodID1 is passed; the dates and PeriodID2 reach the viewer alone.
                .Parameters.AddWithValue("@PeriodID", _FR.PeriodID1)
                .Parameters.AddWithValue("@EmployeeID", _FR.EmployeeID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@SessionID", _FR.RowID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            kq = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
        Return kq
    End Function
#End Region

End Class
