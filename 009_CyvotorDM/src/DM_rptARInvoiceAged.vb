' Sets up an aged receivables invoice report: load fills the period, object and account filters,
' and Print collects them into a JS_MenuRun. Branch and account choices are saved under the
' session ID before the stored procedure runs. The report is shown only if the procedure succeeds,
' reading a table whose name is built from the same JS_OutputName the procedure receives.
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Public Class DM_rptARInvoiceAged

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        '-------------
        With CF_AccountSelect1
            .CFID = "AccountID"
            ' Limits account choices to debt accounts whose IDs start with 1.
            .SQLFillter = "(IsDebt=1) AND (AccountID LIKE '1%')"
        End With
        '-------------
        Status = 1 ' Xem in
        JS_ActionBar1.PrintEnable = True ' In xem truoc
        '----------
        AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' Year2 carries the day count from nudiDay, which RunSP passes as @iDay.
            .Year2 = CInt(nudiDay.Value)
            '------------
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            '------------
            .iData = JS_iData1.Value
            '-----------------
            .EntryID = IIf(chkInvNo.Checked, Replace(JS_fIsNull(txtInvNo.Text, "%"), "*", "%"), "%")
            '-----------------
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_DM_tmpARInvoiceAged]"
            .CanPrt = CanPrt
        End With
        ' Either failed save stops printing before the procedure runs, so it never sees a partial
        ' selection.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)
    End Sub

    ''' <summary>
    ''' Returns False after showing the error, which keeps the report from opening.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean

        Dim ado As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With ado
                .Connection = cnn
                ' Zero removes the command timeout, so a long procedure is never cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "DM_rptARInvoiceAged"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@DateEnd", _FR.Date2)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@InvNo", _FR.EntryID)
                .Parameters.AddWithValue("@iDay", _FR.Year2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' Runs on success and failure, so the connection and command are always released.
            cnn.Close()
            cnn.Dispose()
            ado.Dispose()
        End Try
    End Function
End Class
