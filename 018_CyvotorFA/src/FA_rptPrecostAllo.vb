Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR

Imports System.Data.SqlClient

Public Class FA_rptPrecostAllo

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_Period1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' A false result from the period picker ends the print before any session data is saved or
        ' the procedure is run.
        If Not AP_Period1.BefGet Then Exit Sub

        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FA"
            ' RowID serves as the session key for the procedure, for the saved branch choice, and
            ' for the report run.
            .SessionID = RowID
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .BranchID = AP_BranchSelect1.Text
            .iData = JS_iData1.Value
            .iOption = JS_Option21.Value
            .OptionText = AP_BranchSelect1.TextSelected
            ' The report query reads a table whose name is built from JS_OutputName, the same
            ' value RunSP passes to the procedure as @OutputName.
            .CanPrt = CanPrt

            'Call SQL View
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_FA_tmpPrecostAllo]"
        End With


        ' The procedure gets no branch parameter. The branch choice is saved under the same
        ' session ID it receives, and a failed save stops the run.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub

        ' The report opens only when the procedure succeeded.
        If RunSP(_FR) Then
            Call MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    ''' <summary>
    ''' Runs the stored procedure with the session, both period IDs, option and data values, and
    ''' returns True only when the call completes without an exception.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _k As Boolean = False

        Dim _SqlCommand As New SqlCommand
        Dim _SqlConnection As New SqlConnection(AP_Code.CNN)
        Try
            _SqlConnection.Open()
            With _SqlCommand
                .Connection = _SqlConnection
                ' Zero means no time limit, so long allocation runs are never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "FA_rptPrecostAllo"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' This is reached only after ExecuteNonQuery returns, so any failure in Open or
            ' execution leaves the result False.
            _k = True
        Catch ex As Exception
            ' The error text is shown to the user and the method returns False, so the caller does
            ' not open the report.
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, including a failed Open, so neither the connection
            ' nor the command stays open.
            _SqlConnection.Close() : _SqlConnection.Dispose() : _SqlCommand.Dispose()
        End Try

        Return _k
    End Function

End Class
