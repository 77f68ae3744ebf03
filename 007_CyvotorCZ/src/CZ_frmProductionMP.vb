' On load, runs the CZ_rptProductionMP stored procedure for the current entry and output name. It
' then hands the report runner a descriptor holding three SELECT queries over tables named from
' that output name. The dialog result ends as OK only when the procedure succeeded.
Imports Cyvotor.Libs.Common
Public Class CZ_frmProductionMP
    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim bRunSQL As Boolean = False

        Dim cnCMD As New SqlClient.SqlCommand
        Dim cnDMF As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())

        Try
            cnDMF.Open()
            With cnCMD
                .Connection = cnDMF
                ' Zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptProductionMP"
                .Parameters.AddWithValue("@MRowID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            ' Reached only after ExecuteNonQuery returns, so any exception leaves the result
            ' False.
            bRunSQL = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on failure too, releasing the connection and command.
            cnDMF.Close()
            cnDMF.Dispose()
            cnCMD.Dispose()
        End Try

        Return bRunSQL
    End Function

    Private Sub Print()
        ' define report name

        Dim _FR As New Libs.JS_MenuRun

        With _FR
            .ModuleID = "CZ"
            .ReportID = Me.MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = Me.MenuRun.CanPrt
            .EntryID = Me.MenuRun.EntryID

            ' Doubling ] keeps the output name inside the bracketed identifier; for example a]b
            ' gives [za]]b_CZ_tmpProductionMP].
            .SQL = "SELECT * FROM [z" & Replace(Libs.Common.JS_OutputName, "]", "]]") & "_CZ_tmpProductionMP]"
            .SQL1 = "SELECT * FROM [z" & Replace(Libs.Common.JS_OutputName, "]", "]]") & "_CZ_tmpProductionMP1]"
            .SQL2 = "SELECT * FROM [z" & Replace(Libs.Common.JS_OutputName, "]", "]]") & "_CZ_tmpProductionMP2]"
        End With

        ' run sp and create temp data
        If RunSP(_FR) Then
            ' Opened only after the procedure succeeded.
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Print()
        ' On a modal dialog this closes it right after loading; Cancel when no report opened.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
