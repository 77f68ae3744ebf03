' A dialog form whose print button runs a stored procedure and then passes a report definition to
' MenuFR.JS_MenuFR. The opt1–opt3 click handler sets JS_Panel1.Value, and that value picks the
' report: 3 gives the item card report, and any other value gives the new asset report. The
' report's SELECT reads a table whose name is built from JS_OutputName, which is the same value
' sent to the procedure as @OutputName. The procedure must therefore finish first, and the report
' is shown and the dialog closed with OK only when it returns True.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Imports Cyvotor.FR
Imports Cyvotor.Libs.Common
Public Class CZ_frmNewAsset
    ''' <summary>
    ''' Returns True only if the procedure runs without an exception. Any error message goes to
    ''' JS_sErrShow and the result is False, so the caller skips the report.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False

        Dim oConnect As New SqlConnection(AP_Code.CNN)
        Dim oCommand As New SqlCommand

        Try
            oConnect.Open()
            With oCommand
                .Connection = oConnect
                ' A timeout of 0 lets a long-running procedure finish instead of timing out.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptNewAsset"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            ' The Finally block closes and disposes the connection and command on both success and
            ' failure.
            oConnect.Close()
            oConnect.Dispose()
            oCommand.Dispose()
        End Try
        Return bRunSP
    End Function
    Private Function RunSP3(ByVal _FR As JS_MenuRun) As Boolean
        Dim bRunSP As Boolean = False

        Dim oConnect As New SqlConnection(AP_Code.CNN)
        Dim oCommand As New SqlCommand

        Try
            oConnect.Open()
            With oCommand
                .Connection = oConnect
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptItemCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' The item card report is always run with the fixed TranID "PI".
                .Parameters.AddWithValue("@TranID", "PI")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bRunSP = True
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            oConnect.Close()
            oConnect.Dispose()
            oCommand.Dispose()
        End Try
        Return bRunSP
    End Function
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Value 3 uses module CF and report ID "Card" and ignores MenuID.
        If JS_Panel1.Value = 3 Then
            Dim _FR1 As New JS_MenuRun
            With _FR1
                .ModuleID = "CF"
                .ReportID = "Card"
                .CanPrt = MenuRun.CanPrt
                .SessionID = MenuRun.SessionID
                .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpItemCard]"
            End With
            If RunSP3(_FR1) = True Then
                MenuFR.JS_MenuFR(_FR1)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Else
            Dim _FR As New JS_MenuRun
            With _FR
                .ModuleID = "CZ"
                ' For example, Value 2 gives the report ID MenuID & ".2", so each option maps to
                ' its own report layout.
                .ReportID = MenuID & "." & JS_Panel1.Value.ToString
                .iOption = JS_Panel1.Value
                .CanPrt = MenuRun.CanPrt
                .SessionID = MenuRun.SessionID
                .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpNewAsset]"
            End With
            If RunSP(_FR) = True Then
                MenuFR.JS_MenuFR(_FR)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub opt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        ' Sender is late-bound, so this works only for controls that expose a Value property.
        JS_Panel1.Value = sender.Value
    End Sub

End Class
