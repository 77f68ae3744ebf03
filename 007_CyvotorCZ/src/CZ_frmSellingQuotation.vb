' When the form loads, it fills a report table through a stored procedure and then shows the
' report. Print builds the report request, RunSP runs the procedure for the session, and only on
' success is the request handed to the menu runner and the form closed with OK.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

Public Class CZ_frmSellingQuotation
    ''' <summary>
    ''' Returns True only when the procedure runs without throwing; any error is shown in a message
    ''' box and yields False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim Sql As New SqlCommand
        Dim cnSql As New SqlConnection(AP_Code.CNN())
        Try
            cnSql.Open()
            With Sql
                .Connection = cnSql
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingQuotation"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnSql.Close()
            cnSql.Dispose()
            Sql.Dispose()
        End Try
        Return bRunSP
    End Function

    Private Sub Print()
        Dim mySQL As New JS_MenuRun
        With mySQL
            .ModuleID = "CZ"
            .ReportID = MenuID & "." & JS_Panel1.Value.ToString()
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .EmailList = MenuRun.EmailList
            ' The table name uses the same output name passed to the procedure, so the query reads
            ' the rows it wrote.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpSellingQuotation]"
        End With
        ' On failure, no report is shown and DialogResult is left unset.
        If Not Me.RunSP(mySQL) Then Exit Sub
        FR.MenuFR.JS_MenuFR(mySQL)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Print()
    End Sub
End Class
