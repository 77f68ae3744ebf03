' Runs one of two selling-item report stored procedures, then passes the resulting tables to the
' report viewer. Print is triggered by the action bar's print button. It fills a JS_MenuRun with
' the session, the value held in pnlOpt, and SELECT statements over tables whose names embed
' JS_OutputName. If opt1 is checked it runs RunSP1; otherwise it runs RunSP2. JS_MenuFR is called
' and the dialog closes with OK only when the chosen procedure succeeds.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Common.AP_Code

Public Class CZ_frmSellingItemCZ
    Dim _IV As New Libs.JS_IVSetup
    Dim _AP As New Libs.JS_APSetup
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Returns False and shows the error message if opening or executing fails. The Finally block
    ''' releases the connection and command on both paths. CommandTimeout 0 removes the time limit
    ''' on the procedure.
    ''' </summary>
    Private Function RunSP2(ByVal _FR As JS_MenuRun) As Boolean
        RunSP2 = False
        Dim SQL As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With SQL
                .Connection = CNN
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@StoreID", _FR.EntryID)
                ' The size bounds 0 and 100 and @IsSize 0 are fixed values, not read from the
                ' form.
                .Parameters.AddWithValue("@ItemSize1", 0)
                .Parameters.AddWithValue("@ItemSize2", 100)
                .Parameters.AddWithValue("@IsSize", 0)

                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP2 = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            SQL.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Follows the same pattern as RunSP2 but sends only the session and output name.
    ''' </summary>
    Private Function RunSP1(ByVal _FR As JS_MenuRun) As Boolean
        RunSP1 = False
        Dim SQL As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Try
            CNN.Open()
            With SQL
                .Connection = CNN
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptSellingItemCZ"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP1 = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            SQL.Dispose()
        End Try
    End Function
    Private Sub Print()
        Dim _FR As New JS_MenuRun
        With _FR
            .SessionID = MenuRun.SessionID
            .ModuleID = "CZ"
            .ReportID = "SI." & pnlOpt.Value.ToString
            .iOption = pnlOpt.Value
            .CanPrt = MenuRun.CanPrt
            ' Doubling each ] escapes it inside the bracketed table name, so a ] in JS_OutputName
            ' cannot end the identifier early.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpSellingItem]"
            .SQL1 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpSellingItem1]"
            .SQL2 = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpSellingItem2]"
        End With
        If opt1.Checked Then
            With _FR
                ' Replaces the SI. report ID and main query set above; SQL1 and SQL2 are left
                ' unchanged.
                .ReportID = MenuID & ".CZ"
                .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpSellingItemCZ]"
            End With
            If RunSP1(_FR) Then FR.MenuFR.JS_MenuFR(_FR) : DialogResult = Windows.Forms.DialogResult.OK
        Else
            If RunSP2(_FR) Then FR.MenuFR.JS_MenuFR(_FR) : DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click
        pnlOpt.Value = sender.Value
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print()
    End Sub
End Class
