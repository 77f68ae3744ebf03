' On load, the form fills a per-output work table for the current entry, then opens a report
' reading that table and closes with OK. Print builds the report request, RunSP runs the stored
' procedure, and me_Load sets the close result. The procedure must succeed before the report
' opens; errors are shown to the user.
Imports Cyvotor.Libs
Public Class CZ_frmProductionMQ

#Region "Function && Sub "

    Private Function RunSP(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim _sqlComm As New SqlClient.SqlCommand
        Dim _sqlConn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Try
            _sqlConn.Open()
            With _sqlComm
                .Connection = _sqlConn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptProductionRequired"
                .Parameters.AddWithValue("@MRowID", _FR.EntryID)
                ' The output name also builds the table name Print reads, so both must use the
                ' same value.
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection is closed whether the call succeeded or threw.
            _sqlConn.Close()
            _sqlConn.Dispose()
            _sqlComm.Dispose()
        End Try
        Return bRunSP
    End Function

    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = Me.JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .EntryID = MenuRun.EntryID
            ' For example, an output name of "A1" reads from [zA1_CZ_tmpProductionRequired].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_CZ_tmpProductionRequired]"
        End With
        ' The report opens only if RunSP returned True.
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region "Form Event"

    Private Sub me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Print()
        ' The dialog closes here; Cancel when the procedure failed and no report opened.
        If DialogResult <> Windows.Forms.DialogResult.OK Then DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region
End Class
