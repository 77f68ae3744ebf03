Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Data.SqlClient
''' <summary>
''' Financial summary report form. JS_Option31 chooses whether the range comes from a period picker,
''' a quarter picker or a year picker.
''' </summary>
Public Class GJ_rptFinancialSummary

    ''' <summary>
    ''' All three pickers are filled on load, so whichever one the option selects is ready. Which
    ''' one is shown is decided in JS_Option31_ValueChanged.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_Period1.Data("")
        AP_QuarterDate1.Data()
        AP_YearDate1.Data()
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    ''' <summary>
    ''' Fills the run description from the picker that matches JS_Option31. If that picker's BefGet
    ''' returns False, printing stops before anything is saved or run.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' No account selector appears on this form. A new CF_AccountSelect with its filter field
        ' set is created here and saved under the session like the branch selection.
        Dim _CF As New CF_AccountSelect
        _CF.CFID = "AccountID"
        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID carries the option value. For example, option 2 turns MenuID into
            ' MenuID followed by ".2", so each range kind maps to its own report ID.
            .ReportID = MenuID & "." & JS_Option31.Value.ToString
            .ModuleID = "GJ"
            .SessionID = RowID
            ' Value 2 reads the quarter picker and 3 the year picker. Any other value reads the
            ' period picker. The same mapping controls visibility in JS_Option31_ValueChanged, so
            ' the visible picker is the one used.
            Select Case JS_Option31.Value
                Case 2
                    If AP_QuarterDate1.BefGet = False Then Exit Sub
                    ' Date1 is moved back one day from the start of the chosen range. For example,
                    ' a quarter starting on the first of a month sends the last day of the
                    ' previous month as @Date1. Date2 stays the range end.
                    .Date1 = DateAdd(DateInterval.Day, -1, AP_QuarterDate1.Date1)
                    .Date2 = AP_QuarterDate1.Date2
                    .PeriodID1 = AP_QuarterDate1.PeriodID1
                    .PeriodID2 = AP_QuarterDate1.PeriodID2
                    .QuarterID1 = AP_QuarterDate1.QuarterID1
                    .QuarterID2 = AP_QuarterDate1.QuarterID2
                    .Year1 = AP_QuarterDate1.Year1
                    .Year2 = AP_QuarterDate1.Year2
                Case 3
                    If AP_YearDate1.BefGet = False Then Exit Sub
                    .Date1 = DateAdd(DateInterval.Day, -1, AP_YearDate1.Date1)
                    .Date2 = AP_YearDate1.Date2
                    .PeriodID1 = AP_YearDate1.PeriodID1
                    .PeriodID2 = AP_YearDate1.PeriodID2
                    .QuarterID1 = AP_YearDate1.QuarterID1
                    .QuarterID2 = AP_YearDate1.QuarterID2
                    .Year1 = AP_YearDate1.Year1
                    .Year2 = AP_YearDate1.Year2
                Case Else
                    If AP_Period1.BefGet = False Then Exit Sub
                    .Date1 = DateAdd(DateInterval.Day, -1, AP_Period1.Date1)
                    .Date2 = AP_Period1.Date2
                    .PeriodID1 = AP_Period1.PeriodID1
                    .PeriodID2 = AP_Period1.PeriodID2
                    .QuarterID1 = AP_Period1.QuarterID1
                    .QuarterID2 = AP_Period1.QuarterID2
                    .Year1 = AP_Period1.Year1
                    .Year2 = AP_Period1.Year2
            End Select
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            ' Every ] in JS_OutputName is doubled so that the name stays inside the bracketed
            ' table identifier.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_GJ_tmpFinancialSummary]"
            ' The saves and the procedure call sit inside the With block, after every field of _FR
            ' has been set. A failed Save ends the click.
            If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
            If _CF.Save(_FR.SessionID) = False Then Exit Sub
            If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
        End With
    End Sub

    ''' <summary>
    ''' Runs GJ_rptFinancialSummary with the adjusted dates. Return True inside Try still passes
    ''' through Finally, which closes and disposes the connection and command. An exception shows
    ''' the error and leaves the result False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _Com As New SqlCommand
        Dim _Con As New SqlConnection(AP_Code.CNN)
        Try
            _Con.Open()
            With _Com
                .Connection = _Con
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptFinancialSummary"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Con.Close()
            _Con.Dispose()
            _Com.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Keeps exactly one picker visible, using the same value-to-picker mapping as the print
    ''' handler.
    ''' </summary>
    Private Sub JS_Option31_ValueChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_Option31.ValueChanged
        Select Case JS_Option31.Value
            Case 2
                AP_Period1.Visible = False
                AP_QuarterDate1.Visible = True
                AP_YearDate1.Visible = False
            Case 3
                AP_Period1.Visible = False
                AP_QuarterDate1.Visible = False
                AP_YearDate1.Visible = True
            Case Else
                AP_Period1.Visible = True
                AP_QuarterDate1.Visible = False
                AP_YearDate1.Visible = False
        End Select
    End Sub

End Class
