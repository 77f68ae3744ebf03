' Each print path fills a temporary table through a stored procedure, then hands a report request
' that reads that table to the menu report runner. The option buttons store their Value in
' JS_Panel1, and the Print handler reads it: 3 selects the item card and any other value selects
' the production report. Each path builds a JS_MenuRun, runs its procedure, and opens the report
' and closes the dialog with OK only when the procedure succeeded. The table name in the report
' SQL is built from JS_OutputName, which is also passed to the procedure.
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Cyvotor.Libs

Public Class CZ_frmProcessingOT
    ''' <summary>
    ''' Returns True only if ExecuteNonQuery completes without an exception; otherwise it shows the
    ''' error message and returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim SQLcmd As New SqlCommand
        Dim SQLConnect As New SqlConnection(AP_Code.CNN)
        Try
            SQLConnect.Open()
            With SQLcmd
                .Connection = SQLConnect
                ' A timeout of 0 lets the command wait without limit, so a long report build is
                ' not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptProductionPF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the call failed, so the connection and command are always
            ' released.
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLcmd.Dispose()
        End Try
        RunSP = bRunSP
    End Function

    Private Sub PrintPF()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = [MenuRun].CanPrt
            .SessionID = [MenuRun].SessionID
            ' Doubling "]" keeps the output name inside the bracketed identifier; for example
            ' "A]B" gives [zA]]B_CZ_tmpProductionPF].
            .SQL = "SELECT * FROM [z" & JS_OutputName.Replace("]", "]]") & "_CZ_tmpProductionPF]"
        End With
        ' The report opens and the dialog closes only when RunSP returned True.
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR) : Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Works like RunSP but calls CZ_rptItemCard with TranID fixed to "PF".
    ''' </summary>
    Private Function RunSP3(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False
        Dim SQLcmd As New SqlCommand
        Dim SQLConnect As New SqlConnection(AP_Code.CNN)
        Try
            SQLConnect.Open()
            With SQLcmd
                .Connection = SQLConnect
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptItemCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@TranID", "PF")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
            SQLcmd.Dispose()
        End Try
        RunSP3 = bRunSP
    End Function

    Private Sub PrintCard()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CF"
            .ReportID = "Card"
            .CanPrt = [MenuRun].CanPrt
            .SessionID = [MenuRun].SessionID
            .SQL = "SELECT * FROM [z" & JS_OutputName.Replace("]", "]]") & "_CZ_tmpItemCard]"
        End With
        If RunSP3(_FR) Then FR.MenuFR.JS_MenuFR(_FR) : Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub opt1_Click(sender As System.Object, e As System.EventArgs) Handles opt1.Click, opt3.Click
        ' sender is read late-bound, and the clicked option's Value becomes the panel value that
        ' the Print handler checks.
        JS_Panel1.Value = sender.Value
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Value 3 prints the item card; every other value, including an unset one, prints the
        ' production report.
        Select Case JS_Panel1.Value
            Case 3
                PrintCard()
            Case Else
                PrintPF()
        End Select
    End Sub
End Class
