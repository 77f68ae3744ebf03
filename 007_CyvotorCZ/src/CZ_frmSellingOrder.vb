Imports Cyvotor.Libs
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports Cyvotor.Libs.Subs

''' <summary>
''' Each load and Print click runs CZ_rptSellingOrder for the session and, when it succeeds, passes
''' the report viewer a query on the user's output table.
''' </summary>
Public Class CZ_frmSellingOrder

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero means no timeout; the form waits for the procedure to finish.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingOrder"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only if the procedure did not throw; an error is shown and False is
            ' returned.
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return bRunSP
    End Function

    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            ' Example: MenuID "M1" with panel option 2 gives ReportID "M1.2".
            .ReportID = MenuID & "." & JS_Panel1.Value.ToString
            .SessionID = MenuRun.SessionID
            .EmailList = MenuRun.EmailList
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            ' Same output name as @OutputName with each ] doubled, so "a]b" reads
            ' [za]]b_CZ_tmpSellingOrder].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpSellingOrder]"
        End With
        ' The viewer opens and DialogResult is set only when RunSP returned True.
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print()
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
