' Runs one of two report procedures when Print is clicked, then opens the report viewer on the
' temporary table that procedure filled. The option buttons store a choice in JS_Panel1.Value, and
' the Print handler reads that value to pick either the inventory path or the item-card path. Each
' path first builds a JS_MenuRun from MenuRun's session and print rights, then runs its procedure,
' and shows the report only if that procedure succeeded.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class CZ_frmIEInventoryII

#Region "Print Rpt"

    ''' <summary>
    ''' Returns True only when the procedure finishes without an exception; any error is shown in a
    ''' message box rather than raised, so the caller just skips the report.
    ''' </summary>
    Private Function RunII(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim suc As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' A timeout of zero lets a long report procedure run without a time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptIEInventory"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            suc = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return suc
    End Function

    Private Sub PrintII()
        Dim FR As New Libs.JS_MenuRun
        With FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' The table name is built from the same JS_OutputName that is passed as @OutputName,
            ' so the procedure must fill that table before the viewer queries it; for example, if
            ' the name is "A", the query reads [zA_CZ_tmpIEInventory].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_CZ_tmpIEInventory]"
        End With
        ' On failure the form stays open, and no report is shown.
        If RunII(FR) = True Then
            Cyvotor.FR.MenuFR.JS_MenuFR(FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function RunCard(ByVal _FR As Libs.JS_MenuRun) As Boolean
        Dim suc As Boolean = False
        Dim cmd As New SqlClient.SqlCommand
        Dim cnn As New SqlClient.SqlConnection(Common.AP_Code.CNN())
        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptItemCard"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' The card procedure is always called with the fixed @TranID value "II".
                .Parameters.AddWithValue("@TranID", "II")
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            suc = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return suc
    End Function

    Private Sub PrintCard()
        Dim FR As New Libs.JS_MenuRun
        With FR
            ' Unlike PrintII, this uses module CF and the fixed report ID "Card" instead of this
            ' form's MenuID.
            .ModuleID = "CF"
            .ReportID = "Card"
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_CZ_tmpItemCard]"
        End With
        If RunCard(FR) = True Then
            Cyvotor.FR.MenuFR.JS_MenuFR(FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region "opt"
    Private Sub opt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt3.Click
        ' opt1 and opt3 share this handler; reading Value from a plain Object sender is
        ' late-bound.
        JS_Panel1.Value = CInt(sender.Value)
    End Sub
#End Region

#Region "ActionBar"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Only a value of 3 prints the card; any other value prints the inventory report.
        Select Case JS_Panel1.Value
            Case 3
                PrintCard()
            Case Else
                PrintII()
        End Select

    End Sub

#End Region


End Class
