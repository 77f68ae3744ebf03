' Builds the audit log report: on load it fills the period picker and a user list filtered by
' IsGroup=0, then enables printing. Print copies the chosen dates and user into a JS_MenuRun and
' runs the UT_rptAuditLog stored procedure with them. Only when that succeeds is the run object
' passed to MenuFR, whose SQL reads a table named from the same Common.JS_OutputName given to the
' procedure.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class UT_rptAuditLog

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "UT"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .CreatorID = AP_UserList1.Text
            .CanPrt = CanPrt
            .OptionText = AP_UserList1.TextSelected
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_UT_tmpAuditLog]"
        End With
        ' On failure RunSP has already shown the error, so no report opens.
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery completes without throwing.
        RunSP = False
        Dim _cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Dim _cmd As New SqlClient.SqlCommand
        Try
            _cnn.Open()
            With _cmd
                .Connection = _cnn
                ' A timeout of 0 means the command never times out.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "UT_rptAuditLog"
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@UserID", _FR.CreatorID)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            ' Finally still runs after Exit Function, so the connection and command are disposed
            ' on failure too.
            Exit Function
        Finally
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try
    End Function

End Class
