' Runs when the form loads: it builds a report request, calls a stored procedure with the session
' ID and output name, and only if that succeeds hands the request to the menu report runner. The
' request's query reads a table whose name is built from the same output name passed to the
' procedure.
Imports Cyvotor.Libs
Imports System.Data
Imports System.Data.SqlClient

Public Class CZ_frmProductionMI
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim SQLcmd As New SqlCommand
        Dim SQLcnn As New SqlConnection(Libs.Common.AP_Code.CNN)

        Try
            SQLcnn.Open()
            With SQLcmd
                .Connection = SQLcnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "CZ_rptTransferItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True

        Catch ex As Exception
            ' On any error the message is shown and the function returns False, so Print skips the
            ' report.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Try
        Finally
            SQLcnn.Close()
            SQLcnn.Dispose()
            SQLcmd.Dispose()

        End Try

        RunSP = bRunSP
    End Function

    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = Me.JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpTransferItem]"
        End With

        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            ' Reached only after the procedure succeeded.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Print()
    End Sub
End Class
