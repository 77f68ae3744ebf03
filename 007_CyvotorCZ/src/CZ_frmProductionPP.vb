' Generates a production plan report for the current entry. Print fills a JS_MenuRun with the
' chosen report, the entry ID and four queries, runs the stored procedure CZ_rptProductionPlan
' through RunSP, and only on success passes the request to FR.MenuFR.JS_MenuFR. The procedure
' receives JS_OutputName, and SQL1 to SQL3 are built from that same name. Print runs on load and
' on each print click.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR
Public Class CZ_frmProductionPP
    Private Function RunSP(_FR As JS_MenuRun) As Boolean
        Dim _Result As Boolean = False, _Cmd As New SqlCommand, _Cnn As New SqlConnection(AP_Code.CNN)
        Try
            _Cnn.Open()
            With _Cmd
                ' A timeout of 0 lets the procedure run with no time limit.
                .Connection = _Cnn : .CommandTimeout = 0 : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "CZ_rptProductionPlan"
                .Parameters.AddWithValue("@PPMRowID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName) : .ExecuteNonQuery() : End With
            ' Reached only when ExecuteNonQuery does not throw; any exception is shown to the user
            ' and False is returned.
            _Result = True
        Catch ex As Exception : JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally : _Cnn.Close() : _Cnn.Dispose() : _Cmd.Dispose() : End Try
        Return _Result
    End Function
    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            ' If opt1 is checked, the form's MenuID is used as the report ID; otherwise opt2's Tag
            ' is used.
            .ReportID = IIf(opt1.Checked, MenuID, opt2.Tag)
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .EntryID = MenuRun.EntryID
            ' Single quotes in EntryID are doubled before it is placed in the SQL string literal.
            .SQL = "SELECT P.MRowID, P.DocumentID, P.DocumentDate, P.SOID, P.MemoVN, P.MemoEG, P.ObjectID, P.ExecutorID, P.BranchID, P.TransID, P.CreatorID, O.ObjectName, O.TAXCode, O.[Address], O.Tel, O.Fax, O.Email, O.Contact FROM PM_tblProductionPlan P " & _
                   "LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID  WHERE (P.MRowID='" & Replace(CStr(.EntryID), "'", "''") & "')"
            .SQL1 = "SELECT * FROM [tempdb]..[z" & JS_OutputName & "_CZ_tmpProductionPlan1]"
            .SQL2 = "SELECT * FROM [tempdb]..[z" & JS_OutputName & "_CZ_tmpProductionPlan2]"
            .SQL3 = "SELECT * FROM [tempdb]..[z" & JS_OutputName & "_CZ_tmpProductionPlan3]"
        End With
        ' The report opens and the dialog closes with OK only when RunSP succeeds; otherwise the
        ' form stays open.
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR) : DialogResult = DialogResult.OK
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------------
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        Print()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
