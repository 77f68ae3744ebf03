' Runs the purchase request report, reusing this form's load event and the action bar print
' button. Both call Print with MenuRun.MenuID, which builds a JS_MenuRun holding two queries, SQL
' and SQL1. Each query reads a table named from JS_OutputName with a different suffix. RunSP runs
' CZ_rptPRRequest with the session and the same output name. Only on success does Print hand the
' JS_MenuRun to JS_MenuFR and set DialogResult to OK.
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Public Class CZ_frmPRRequest
    Inherits Cyvotor.Libs.JS_Form

    Private Sub CS_frmCashVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is hidden before Print, so on load the report runs without this window being
        ' shown.
        Me.Hide()
        Print(MenuRun.MenuID)
    End Sub
    Private Function RunSP(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery returns; errors go to JS_sErrShow and are not
        ' rethrown.
        RunSP = False
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptPRRequest"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    Private Sub Print(ByVal _ReportID As String)
        Dim _FR As New Cyvotor.Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = _ReportID
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' Doubling "]" keeps the output name inside the bracketed table name; SQL and SQL1
            ' differ only in the trailing "1" of the suffix.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CB_rptPRRequest]"
            .SQL1 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CB_rptPRRequest1]"
        End With
        If RunSP(_FR) Then
            Call Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Each click runs the stored procedure again before reopening the viewer.
        Print(MenuRun.MenuID)
    End Sub
End Class
