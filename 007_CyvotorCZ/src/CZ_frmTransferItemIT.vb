' On load, the form runs the CZ_rptTransferItem stored procedure for the current session and
' output name. Only if that succeeds does it pass a report descriptor to the viewer and set an OK
' result. The descriptor's SQL reads a table whose name is built from the same JS_OutputName.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports DevComponents.DotNetBar
Imports Cyvotor.FR
Public Class CZ_frmTransferItemIT

#Region " Khai báo biến dùng chung "
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        ' Stays False unless ExecuteNonQuery completes, because errors are shown here rather than
        ' rethrown.
        RunSP = False
        Dim CMD As New SqlCommand
        Dim mCNN As New SqlConnection(AP_Code.CNN)
        Try
            mCNN.Open()
            With CMD
                .Connection = mCNN
                ' Zero removes the command time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptTransferItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            mCNN.Close()
            mCNN.Dispose()
            CMD.Dispose()
        End Try
    End Function
    Private Sub Print()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' With JS_OutputName "X", this selects from [zX_CZ_tmpTransferItem].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpTransferItem]"
        End With
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            ' This is set only after the procedure succeeded.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

    Private Sub CZ_frmProductionME_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The report runs as soon as the form loads, with no user input.
        Print()
    End Sub
End Class
