' Runs the QC checking status report from a form. On load, the form sets up the period and object
' selectors and enables printing. The print click builds a JS_MenuRun from the current selections
' and saves the branch and transaction choices under its session ID. Then RunSP fills a per-output
' temporary table, and the report opens over that table only if each step succeeded.
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class QC_rptCheckingStatus

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 2)
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "QC"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses the same Common.JS_OutputName that RunSP passes as @OutputName,
            ' so the report reads the table the procedure fills.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_QC_tmpCheckingStatus]"
        End With

        ' Either selection save failing stops the report before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If AP_TransSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bReturn As Boolean = False

        Dim ocmd As SqlCommand = New SqlCommand
        Dim ocnn As SqlConnection = Nothing
        Try
            ocnn = New SqlConnection(Common.AP_Code.CNN())
            ocnn.Open()
            With ocmd
                .Connection = ocnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "QC_rptCheckingStatus"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            bReturn = True
        Catch ex As Exception
            ' Errors are shown to the user instead of being thrown, and bReturn stays False so the
            ' caller does not open the report.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' ocnn stays Nothing if building the connection string or the connection fails, so it
            ' is closed only when it exists.
            If ocnn IsNot Nothing Then
                ocnn.Close()
                ocnn.Dispose()
            End If
            ocmd.Dispose()
        End Try

        Return bReturn
    End Function

End Class
