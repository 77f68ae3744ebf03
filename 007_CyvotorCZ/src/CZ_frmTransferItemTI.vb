' On load, the form runs the CZ_rptTransferItem stored procedure for the current session and
' output name, then passes a report request to the report menu and sets DialogResult to OK. The
' report reads a table whose name is built from the output name, so it is opened only after the
' procedure succeeds.
Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class CZ_frmTransferItemTI
    Inherits Libs.JS_Form

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRes As Boolean = False
        Dim cmdTmp As New SqlCommand
        Dim cnTmp As New SqlConnection()
        Try
            cnTmp.ConnectionString = AP_Code.CNN()
            cnTmp.Open()
            With cmdTmp
                .Connection = cnTmp
                ' A timeout of zero lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptTransferItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRes = True

        Catch ex As Exception
            ' On failure the message is shown and False is returned, so Print skips the report.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnTmp.Close()
            cnTmp.Dispose()
            cmdTmp.Dispose()
        End Try
        Return bRes
    End Function

    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' Doubling closing brackets keeps the name one identifier, e.g. "A]B" gives
            ' [zA]]B_CZ_tmpTransferItem].
            .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_CZ_tmpTransferItem]"
        End With
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub CZ_frmProductionME_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The report starts as soon as the form loads, without user input.
        Print()
    End Sub
End Class
