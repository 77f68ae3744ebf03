' Runs the CZ_rptSellingOrderCZ stored procedure for the current session, then opens report SOPACZ
' over two tables named from JS_OutputName and sets the dialog result to OK. This runs once when
' the form loads and again on each print click.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient

Public Class CZ_frmSellingOrderCZ
    Private Sub Print()
        Dim _fr As New Libs.JS_MenuRun
        With _fr
            .SessionID = MenuRun.SessionID : .ModuleID = "CZ" : .ReportID = "SOPACZ" : .CanPrt = MenuRun.CanPrt
            ' Both table names use JS_OutputName, the same value passed to the procedure as
            ' @OutputName, so the two must stay in step.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpSellingOrderCZ]"
            .SQL1 = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpSellingOrderCZ1]"
        End With
        ' The report opens only when the procedure ran without error.
        If RunSP1(_fr) Then
            FR.MenuFR.JS_MenuFR(_fr)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function RunSP1(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim _bResult As Boolean = False
        Dim cmd As New SqlCommand
        Dim Cnn As New SqlConnection(Libs.Common.AP_Code.CNN())
        Try
            Cnn.Open()
            With cmd
                .Connection = Cnn
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingOrderCZ"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            _bResult = True
        Catch ex As Exception
            ' Errors are shown to the user and returned as False, not rethrown.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on success or failure, so the connection and command are always released.
            Cnn.Close() : Cnn.Dispose() : cmd.Dispose()
        End Try
        Return _bResult
    End Function

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Print()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub

End Class
