' On load, the form runs the CZ_rptIEInventory stored procedure for the current session and output
' name. It then passes a report descriptor to the menu viewer, whose query reads a table named
' from that same output name. The form closes with OK only when the procedure succeeds.
Imports System.Data.SqlClient
Imports Cyvotor.FR.MenuFR
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common

Public Class CZ_frmIEInventoryIE
    Inherits JS_Form

#Region " Run Report "
    '============================================================
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bOk As Boolean = False
        Dim oCmd As New SqlCommand, oCnn As New SqlConnection(AP_Code.CNN())
        Try
            oCnn.Open()
            With oCmd
                .Connection = oCnn
                ' A zero timeout lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptIEInventory"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bOk = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oCnn.Close() : oCnn.Dispose() : oCmd.Dispose()
        End Try
        Return bOk
    End Function
#End Region

    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' The table name embeds JS_OutputName, the same value passed to the procedure as
            ' @OutputName.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_CZ_tmpIEInventory]"
        End With
        ' On failure the viewer is never opened and DialogResult stays unset.
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#Region " Load "
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The report runs as soon as the form loads, without further input.
        Call Print()
    End Sub
#End Region


End Class
