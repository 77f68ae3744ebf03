' Context menu for a ledger entry. Its click handler builds a report request for the entry's
' account and saves an account filter under that request's session. For the "GAT1" and "GAT3" tags
' it then runs the "GJ_rptAccountLedger" stored procedure, which fills the temporary table the
' request's SQL reads. It opens the report menu only if that procedure succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

<System.ComponentModel.ToolboxItem(False)> _
Public Class MZ_ContextMenu
    Inherits Libs.JS_ContextMenu
    Public Sub New()
        MyBase.New()
    End Sub
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        Dim rls As New JS_MenuRun
        With rls
            ' Load runs first, so the ModuleID and ReportID set just after it replace whatever it
            ' loaded.
            .Load(MenuRun.ReportID)
            .ModuleID = "GJ"
            .ReportID = "GJY14.2"
            .EntryID = MenuRun.EntryID
            .iOption = 2
            ' The table name is built from Common.JS_OutputName, the same value RunSP14 passes as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_GJ_tmpAccountLedger]"
            .OptionText = "Tài khoản: " & rls.EntryID.ToString
        End With

        Dim flt As New CF_AccountSelect
        With flt
            .CFID = "AccountID"
            .AccountID = rls.EntryID
            ' Only "GAT3" uses Save2; every other tag, including "GAT1", uses Save4.
            If sender.Tag = "GAT3" Then
                .Save2(rls.SessionID)
            Else
                .Save4(rls.SessionID)
            End If
        End With

        ' Other tags stop once the filter is saved, with no procedure run and no menu shown.
        If sender.Tag = "GAT1" Or sender.Tag = "GAT3" Then
            If RunSP14(rls) Then
                FR.MenuFR.JS_MenuFR(rls)
            End If
        End If
    End Sub
    Function RunSP14(ByVal _FR As JS_MenuRun) As Boolean
        RunSP14 = False

        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GJ_rptAccountLedger"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)

                .ExecuteNonQuery()

            End With
            ' This is reached only after ExecuteNonQuery returns. On an exception the message is
            ' shown and the function keeps its False result.
            RunSP14 = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both the success and error paths, so the connection is never left open.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
