' Runs a confirmation report in two steps, on form load and on each print click. RunSP first
' executes the stored procedure CZ_rptIEConfirm with the current entry, menu and output name.
' Print then hands MenuFR a query that reads a table named from that same output name, so the
' procedure must run first. The dialog closes with OK only when the procedure succeeds.
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Public Class CZ_frmIEConfirm
    ''' <summary>
    ''' Returns True only if ExecuteNonQuery completes; any exception is shown to the user and
    ''' leaves False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            cnn.Open()

            With cmd
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .Connection = cnn : .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptIEConfirm"
                .Parameters.AddWithValue("@MRowID", _FR.EntryID)
                .Parameters.AddWithValue("@MenuID", _FR.MenuID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    Private Sub Print()
        Dim _FR As New JS_MenuRun()
        With _FR
            .ModuleID = "CZ" : .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .EntryID = MenuRun.EntryID
            .MenuID = MenuRun.MenuID
            ' An output name of A gives [zA_CZ_tmpIEConfirm].
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_CZ_tmpIEConfirm]"

        End With

        ' On failure the form stays open for another try.
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR) : Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub opt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3.Click, opt1.Click
        ' The clicked option's Value becomes iOption on the next print.
        JS_Panel1.Value = sender.Value
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Call Print()
    End Sub

    Private Sub CZ_frmIEConfirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print()
    End Sub
End Class
