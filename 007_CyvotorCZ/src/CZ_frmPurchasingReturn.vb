''' <summary>
''' Prints a purchasing report. The print button packs the chosen option, session and permissions
''' into a JS_MenuRun and runs stored procedure CZ_rptPurchasingItem. Only if that succeeds does it
''' hand the run to MenuFR and close with OK.
''' </summary>
Public Class CZ_frmPurchasingReturn
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery finishes; exceptions go to JS_sErrShow and are not
        ' rethrown.
        RunSP = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero lets the call run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptPurchasingItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim FR As New Libs.JS_MenuRun
        With FR
            .ModuleID = "CZ"
            ' For example, panel value 2 gives MenuID followed by ".2".
            .ReportID = MenuID & "." & JS_Panel1.Value.ToString
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' The table name embeds JS_OutputName, the same value sent to the procedure.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpPurchasingItem]"
        End With
        If RunSP(FR) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub opt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click
        ' Both option buttons share this handler and copy their own Value into the panel.
        JS_Panel1.Value = sender.Value
    End Sub
End Class
