' Handles the print button of a report dialog. The selected option, held in JS_Panel1.Value, picks
' one of two stored procedures. The chosen procedure runs first, and only if it succeeds is a
' JS_MenuRun passed to MenuFR.JS_MenuFR. That JS_MenuRun carries a SELECT over a table whose name
' is built from JS_OutputName. On failure the error is shown and the dialog stays open.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR

Public Class CZ_frmPurchasingItem
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery completes without an exception. Otherwise it shows
    ''' the message and returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        ' --- Load report data ---
        Dim _cmd As New SqlCommand
        Dim _cnn As New SqlConnection(AP_Code.CNN())

        Try
            _cnn.Open()
            With _cmd
                .Connection = _cnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptPurchasingItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' ---------------------------------------------------------------------
            RunSP = True
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure, so the connection and command are always released.
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Mirrors RunSP but calls CZ_rptItemCard with a fixed TranID of "PI".
    ''' </summary>
    Private Function RunSP3(ByVal _FR As JS_MenuRun) As Boolean
        RunSP3 = False
        ' --- Load report data ---
        Dim _cmd As New SqlCommand
        Dim _cnn As New SqlConnection(AP_Code.CNN())

        Try
            _cnn.Open()
            With _cmd
                .Connection = _cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptItemCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@TranID", "PI")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            ' ---------------------------------------------------------------------
            RunSP3 = True
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            _cnn.Close()
            _cnn.Dispose()
            _cmd.Dispose()
        End Try

    End Function

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Select Case JS_Panel1.Value
            Case 3
                Dim _FR As New JS_MenuRun
                With _FR
                    .ModuleID = "CF"
                    .ReportID = "Card"
                    .CanPrt = MenuRun.CanPrt
                    .SessionID = MenuRun.SessionID
                    ' Doubling "]" keeps the output name inside the bracketed identifier, e.g.
                    ' "a]b" gives [za]]b_CZ_tmpItemCard].
                    .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_CZ_tmpItemCard]"
                End With
                If RunSP3(_FR) = True Then
                    MenuFR.JS_MenuFR(_FR)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If

            Case Else
                Dim _FR As New JS_MenuRun
                With _FR
                    .ModuleID = "CZ"
                    ' For example, MenuID "X" with option 2 gives "X.2".
                    .ReportID = MenuID + "." + JS_Panel1.Value.ToString
                    .iOption = JS_Panel1.Value
                    .CanPrt = MenuRun.CanPrt
                    .SessionID = MenuRun.SessionID
                    .SQL = "SELECT * FROM [z" + Replace(JS_OutputName, "]", "]]") + "_CZ_tmpPurchasingItem]"
                End With
                ' DialogResult is set to OK only after the procedure succeeded and the report was
                ' handed on.
                If RunSP(_FR) = True Then
                    MenuFR.JS_MenuFR(_FR)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all three option controls. Sender is late-bound, so its Value is read at
    ''' run time and drives the Select Case in the print handler.
    ''' </summary>
    Private Sub opt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        JS_Panel1.Value = sender.Value
    End Sub
End Class
