' On load, the form builds a report request, runs the CZ_rptCombine stored procedure with the
' current session ID and JS_OutputName, and only if that succeeds passes the request to the menu
' report runner and closes with OK. Both report queries read a table whose name is built from
' JS_OutputName.
Imports Cyvotor.Libs, System.Data.SqlClient
Imports Cyvotor.Libs.Common
Public Class CZ_frmCombine
#Region "Methods"
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Return As Boolean = False
        Dim conn As New SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlCommand
        Try
            conn.Open()
            With cmd
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .Connection = conn : .CommandTimeout = 0
                .Parameters.Clear() : .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptCombine"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' Reached only if ExecuteNonQuery did not throw; on an error the message is shown and
            ' False is returned.
            _Return = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally : conn.Close() : conn.Dispose() : cmd.Dispose() : End Try
        Return _Return
    End Function
    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ" : .ReportID = MenuID : .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt : .SessionID = MenuRun.SessionID
            ' For an output name of "A" this reads [zA_CZ_tmpCombine]; SQL1 filters that table to
            ' IsImport=1 rows.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpCombine]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpCombine] WHERE (IsImport=1)"
        End With
        ' If the procedure fails, no report runs and DialogResult is left unset.
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR) : Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print()
    End Sub
End Class
