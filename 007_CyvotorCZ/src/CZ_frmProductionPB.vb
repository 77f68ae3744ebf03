' Prints a production material report for the current entry, either when the form loads or when
' the action bar's print button is clicked. Print fills a JS_MenuRun with the entry's header query
' and three queries against tempdb tables whose names include JS_OutputName. RunSP passes that
' same output name and the entry ID to the CZ_rptProductionPB stored procedure. The procedure must
' therefore succeed before the report runner reads those tables.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class CZ_frmProductionPB
    ''' <summary>
    ''' Returns True only if ExecuteNonQuery finishes without an exception; otherwise the error
    ''' message is shown and False is returned.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim J As Boolean = False
        Dim SqlCom As New SqlCommand
        Dim SqlCon As New SqlConnection(AP_Code.CNN())
        Try
            SqlCon.Open()
            With SqlCom
                .Connection = SqlCon
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptProductionPB"
                .Parameters.AddWithValue("@PBMRowID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            J = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCon.Close()
            SqlCon.Dispose()
            SqlCom.Dispose()
        End Try
        Return J
    End Function
    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .EntryID = MenuRun.EntryID
            ' Single quotes in EntryID are doubled so the value stays inside the SQL string
            ' literal.
            .SQL = "SELECT P.MRowID, P.DocumentID, P.DocumentDate, P.SOID, P.MemoVN, P.MemoEG, P.ObjectID, P.ExecutorID, P.BranchID, P.TransID, P.CreatorID, O.ObjectName, O.TAXCode, O.[Address], O.Tel, O.Fax, O.Email, O.Contact FROM PM_tblProductionMaterial P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID  WHERE (P.MRowID='" & Replace(CStr(.EntryID), "'", "''") & "')"
            .SQL1 = "SELECT * FROM [tempdb]..[z" & JS_OutputName & "_CZ_tmpProductionMaterial1]"
            .SQL2 = "SELECT * FROM [tempdb]..[z" & JS_OutputName & "_CZ_tmpProductionMaterial2]"
            .SQL3 = "SELECT * FROM [tempdb]..[z" & JS_OutputName & "_CZ_tmpProductionMaterial3]"
        End With
        ' The report opens, and the dialog closes with OK, only after the procedure succeeds.
        If RunSP(_FR) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Print()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
