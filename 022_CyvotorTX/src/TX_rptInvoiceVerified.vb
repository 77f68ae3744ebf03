' A report form that collects filters (period, branch, tax-code pattern, minimum invoice amount,
' data option) and builds the report request from them. Printing saves the branch and VAT-account
' selections under the session ID, runs the TX_rptInvoiceVerified stored procedure to fill an
' output table, and then opens the report on that table.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports Cyvotor.ALL

Public Class TX_rptInvoiceVerified
    Inherits JS_Form
#Region "Contructors"
    ''' <summary>
    ''' The default "*" tax code matches every code, and the amount filter starts at 0 in whole
    ''' numbers.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        nudInvoiceAmt.Minimum = 0
        nudInvoiceAmt.DecimalPlaces = 0
        txtTAXCode.Text = "*"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        JS_iData1.Value = 2
    End Sub
#End Region

#Region "Methods"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "TX"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            ' The user's "*" wildcard becomes the SQL "%" wildcard, so "01*" becomes "01%".
            .ObjectID = Replace(txtTAXCode.Text, "*", "%")
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            .iData = JS_iData1.Value
            ' This table must match the JS_OutputName passed as @OutputName in RunSP, since the
            ' report reads what the procedure writes there.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_TX_tmpInvoiceVerified]"
        End With

        Dim _Account As New Cyvotor.ALL.CF_AccountSelect
        With _Account
            .CFID = "AccountID"
            ' Limits the account selection to rows where IsVAT is 1.
            .SQLFillter = "(IsVAT=1)"
        End With

        ' The saves run in order, and any failure stops the print before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub       'Lưu dữ liệu vào bảng table&Kiểm tra lỗi
        If _Account.Save(_FR.SessionID) = False Then Exit Sub       'Lưu dữ liệu vào bảng table&Kiểm tra lỗi
        ' The report opens only when RunSP returns True.
        If RunSP(_FR) Then MenuFR.JS_MenuFR(_FR)       'Chạy thủ tục trên nguồn dữ liệu&Chạy báo cáo
    End Sub

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        RunSP = False
        Dim dbCommand As New SqlCommand
        Dim dbConnection As New SqlConnection(AP_Code.CNN)
        Try
            dbConnection.Open()
            With dbCommand
                .Connection = dbConnection
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TX_rptInvoiceVerified"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@TAXCode", _FR.ObjectID)
                .Parameters.AddWithValue("@InvoiceAmt", nudInvoiceAmt.Value)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown rather than rethrown, so the caller sees False and skips the
            ' report.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection is always released.
            dbConnection.Close()
            dbConnection.Dispose()
            dbCommand.Dispose()
        End Try
    End Function

#End Region
End Class
