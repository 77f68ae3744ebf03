' Runs one of two SQL Server report procedures and then shows the matching report. Clicking an
' option control stores its Value in JS_Panel1, and Print branches on it. Each print routine first
' runs a stored procedure keyed on the session and JS_OutputName, which must fill a table before
' the report reads it. Only if that call succeeds is the report opened and the dialog closed with
' OK.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs

Imports Cyvotor.FR

Public Class CZ_frmProcessingOF

    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception. Otherwise the message is
    ''' shown and False is returned. The connection is closed in Finally either way.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim SqlCmd As New SqlClient.SqlCommand
        Dim SqlCnn As New SqlClient.SqlConnection(AP_Code.CNN)

        Try
            SqlCnn.Open()
            With SqlCmd
                .Connection = SqlCnn
                ' Zero lets a long report build run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptProductionPF"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCnn.Close()
            SqlCnn.Dispose()
            SqlCmd.Dispose()
        End Try
    End Function
    Private Sub PrintPF()
        Dim MRQ As New JS_MenuRun
        With MRQ
            .ModuleID = "CZ"
            ' The report ID joins MenuID and the chosen option, so option 2 gives MenuID followed
            ' by ".2".
            .ReportID = MenuID & "." & JS_Panel1.Value
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' Doubling "]" keeps the output name inside the bracketed identifier. The table name
            ' must match the one the procedure fills for the same @OutputName.
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpProductionPF]"
        End With
        If RunSP(MRQ) Then
            MenuFR.JS_MenuFR(MRQ)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Function RunSP3(ByVal _FR As JS_MenuRun) As Boolean
        RunSP3 = False
        Dim SqlCmd As New SqlClient.SqlCommand
        Dim SqlCnn As New SqlClient.SqlConnection(AP_Code.CNN)

        Try
            SqlCnn.Open()
            With SqlCmd
                .Connection = SqlCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptItemCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' The fixed "PF" is passed so the shared item-card procedure runs for this
                ' transaction type.
                .Parameters.AddWithValue("@TranID", "PF")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP3 = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SqlCnn.Close()
            SqlCnn.Dispose()
            SqlCmd.Dispose()
        End Try
    End Function
    Private Sub PrintCard()
        Dim MRQ As New JS_MenuRun
        With MRQ
            .ModuleID = "CF"
            .ReportID = "Card"
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .SQL = "SELECT * FROM [z" & Replace(JS_OutputName, "]", "]]") & "_CZ_tmpItemCard]"
        End With
        If RunSP3(MRQ) Then
            MenuFR.JS_MenuFR(MRQ)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all three option controls. Value is read late-bound from the clicked
    ''' control.
    ''' </summary>
    Private Sub opt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt3.Click
        JS_Panel1.Value = sender.Value
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Only option 3 prints the item card. Any other value prints the production report.
        Select Case JS_Panel1.Value
            Case 3
                PrintCard()
            Case Else
                PrintPF()
        End Select
    End Sub
End Class
