' Prints one of two transfer reports from a dialog. A stored procedure fills output tables whose
' names are built from JS_OutputName, then the report runner reads those tables with SELECT
' statements built from the same name. The print click chooses the report from opt1. Each Print
' routine builds a JS_MenuRun, runs its procedure, and opens the report and closes the dialog with
' OK only if the procedure finished. MenuRun supplies the session, print permission and entry
' being shown.
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs

Public Class CZ_frmTransferItemTE

    ''' <summary>
    ''' Returns True only if the procedure finishes. Errors are shown in a dialog and give False, so
    ''' the caller never opens the report on stale data.
    ''' </summary>
    Private Function RunSP1(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim aRet As Boolean = False
        Dim oCommand As New SqlClient.SqlCommand
        Dim oConnect As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            oConnect.Open()
            With oCommand
                .Connection = oConnect
                ' A timeout of zero lets the procedure run without a limit, so long reports are
                ' not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptTransferItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            aRet = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection is released even when Open or
            ' the procedure throws.
            oConnect.Close() : oConnect.Dispose() : oCommand.Dispose()
        End Try
        Return aRet
    End Function
    ''' <summary>
    ''' Same flow as RunSP1, but the procedure is keyed by the entry's row ID rather than the
    ''' session.
    ''' </summary>
    Private Function RunSP2(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim aRet As Boolean = False
        Dim oCommand As New SqlClient.SqlCommand
        Dim oConnect As New SqlClient.SqlConnection(AP_Code.CNN)
        Try
            oConnect.Open()
            With oCommand
                .Connection = oConnect
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptTransferInv"
                .Parameters.AddWithValue("@MRowID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            aRet = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oConnect.Close() : oConnect.Dispose() : oCommand.Dispose()
        End Try
        Return aRet
    End Function
    Private Sub Print1()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' The table name must match the one the procedure writes; for example, an output name
            ' X gives [zX_CZ_tmpTransferItem].
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpTransferItem]"
        End With

        If RunSP1(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            ' Set only after the report opens, so a failed procedure leaves the dialog up for
            ' another try.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub Print2()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = "InvIT"
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .EntryID = MenuRun.EntryID
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpTransferInv]"
            ' SQL1 reads the detail table alongside the header table read by SQL.
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpTransferInvDetail]"
        End With

        If RunSP2(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        If opt1.Checked Then
            Print1()
        Else
            'Chỉ có phiếu có iOption mới được in
            If MenuRun.iOption <= 0 Then
                ' An iOption of zero or below blocks the invoice print and leaves the dialog open.
                JS_sShowAlert("Phiếu này không phải Hóa đơn kiêm phiếu vận chuyển nội bộ.", "Thông báo")
                Exit Sub
            End If
            Print2()
        End If
    End Sub
End Class
