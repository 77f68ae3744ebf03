' Opens the asset transfer report as soon as the form loads. Print packs the module, report and
' session details, plus a query on a table named from JS_OutputName, into a JS_MenuRun. RunSP then
' runs the CZ_rptAssetTransfer stored procedure with the same session and output name. The viewer
' is opened only after the procedure succeeds, so its query never runs first.
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Public Class CZ_frmAssetTransfer

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print()
    End Sub

    Private Function RunSP(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery returns; any exception is shown in a message box
        ' instead of being rethrown.
        RunSP = False
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlCommand
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 makes the command wait without limit for the procedure to finish.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptAssetTransfer"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            Cyvotor.Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    Private Sub Print()
        Dim _FR As New Cyvotor.Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            ' The report ID joins the menu ID and the panel value, so menu M with panel value 2
            ' gives "M.2".
            .ReportID = MenuID & "." & JS_Panel1.Value.ToString()
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' Each "]" is doubled so the name stays inside the brackets; an output name of a]b
            ' gives [za]]b_CZ_tmpAssetTransfer].
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpAssetTransfer]"
        End With
        ' A failed procedure leaves DialogResult unset and opens no viewer.
        If RunSP(_FR) Then
            Call Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub


End Class
