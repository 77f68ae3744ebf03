' Builds a cash-flow financial report. The print handler picks one of three date pickers according
' to JS_Option31 and copies its dates, periods, quarters and years into a JS_MenuRun. It then
' saves the branch and account selections under the session ID and runs the stored procedure
' GJ_rptFinancialReportCF. Only if the procedure succeeds is the run passed to MenuFR.JS_MenuFR,
' whose SQL selects from a table named after JS_OutputName, the same name sent to the procedure.
Imports System.Data.SqlClient
Imports Cyvotor.Libs, Cyvotor.ALL
Imports Cyvotor.FR

Public Class GJ_rptFinancialReportCF

    ''' <summary>
    ''' Loads the three date pickers and enables printing.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_Period1.Data("")
        AP_QuarterDate1.Data()
        AP_YearDate1.Data()
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.PrintClick
        'Chọn tài khoản 
        Dim cf As New CF_AccountSelect
        cf.CFID = "CashAcctID"

        Dim _FR As New JS_MenuRun
        With _FR
            ' The report ID adds the option value to the menu ID, so option 2 gives MenuID & ".2",
            ' and each date mode can map to its own layout.
            .ReportID = MenuID & "." & JS_Option31.Value.ToString
            .ModuleID = "GJ"
            .SessionID = RowID

            'Kiểm tra ngày
            Select Case JS_Option31.Value
                Case 2
                    If Not AP_QuarterDate1.BefGet Then Exit Sub
                    .Date1 = AP_QuarterDate1.Date1
                    .Date2 = AP_QuarterDate1.Date2
                    .PeriodID1 = AP_QuarterDate1.PeriodID1
                    .PeriodID2 = AP_QuarterDate1.PeriodID2
                    .QuarterID1 = AP_QuarterDate1.QuarterID1
                    .QuarterID2 = AP_QuarterDate1.QuarterID2
                    .Year1 = AP_QuarterDate1.Year1
                    .Year2 = AP_QuarterDate1.Year2
                Case 3
                    If Not AP_YearDate1.BefGet Then Exit Sub
                    .Date1 = AP_YearDate1.Date1
                    .Date2 = AP_YearDate1.Date2
                    .PeriodID1 = AP_YearDate1.PeriodID1
                    .PeriodID2 = AP_YearDate1.PeriodID2
                    .QuarterID1 = AP_YearDate1.QuarterID1
                    .QuarterID2 = AP_YearDate1.QuarterID2
                    .Year1 = AP_YearDate1.Year1
                    .Year2 = AP_YearDate1.Year2
                Case Else
                    If Not AP_Period1.BefGet Then Exit Sub
                    .Date1 = AP_Period1.Date1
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
            ' Doubling "]" keeps the name inside the bracketed identifier, so "a]b" becomes
            ' [za]]b_GJ_tmpFinancialReportCF].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_GJ_tmpFinancialReportCF]"

        End With

        ' Both selections are saved under the session ID before the procedure runs, and a failed
        ' save stops the print.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not cf.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)


    End Sub

    ''' <summary>
    ''' Returns True only after the procedure runs without an exception. On error it shows the
    ''' message and returns False, and the Finally block closes and disposes the connection and
    ''' command in both cases.
    ''' </summary>
    Private Function RunSP(_FR As JS_MenuRun) As Boolean
        RunSP = False
        ''Gọi thủ tục 
        Dim _Cmd As New SqlCommand
        Dim _Cnn As SqlConnection = Nothing
        Try
            _Cnn = New SqlConnection(AP_Code.CNN)
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' A CommandTimeout of 0 means SqlCommand waits without limit, so long reports are
                ' not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "GJ_rptFinancialReportCF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                ' iMethod comes straight from JS_Option21 and is not stored on _FR.
                .Parameters.AddWithValue("@iMethod", JS_Option21.Value)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            If _Cnn IsNot Nothing Then
                _Cnn.Close()
                _Cnn.Dispose()
            End If
            _Cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Shows only the picker that matches the option, using the same cases as the print handler, so
    ''' the visible picker is the one it reads.
    ''' </summary>
    Private Sub JS_Option31_ValueChanged(Sender As Object, e As EventArgs) Handles JS_Option31.ValueChanged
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
