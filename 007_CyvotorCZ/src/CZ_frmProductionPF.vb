' Prints one of two reports, chosen by the option panel. A panel value of 3 prints an item card;
' any other value prints a production record. Each print path fills a JS_MenuRun with module,
' report ID, session and a SELECT over a temp table named from JS_OutputName. It then runs a
' stored procedure that fills that table. Only if the procedure succeeds does it pass the settings
' to MenuFR.JS_MenuFR and set DialogResult to OK, so the report never reads a table the procedure
' failed to fill.
Imports Cyvotor.FR
Imports Cyvotor.Libs
Public Class CZ_frmProductionPF

#Region "Private Declaration Constant"
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery completes. Any exception, including a failed Open, is
    ''' shown to the user and yields False, which stops PrintPF from running the report.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean

        Dim bResult As Boolean = False

        Dim cmdSQL As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim cnnSQL As SqlClient.SqlConnection = New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)

        Try
            cnnSQL.Open()
            With cmdSQL
                .Connection = cnnSQL
                ' A CommandTimeout of 0 makes ADO.NET wait with no limit for the procedure to
                ' finish.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "CZ_rptProductionPF"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                ' This output name must match the one used in the table name in PrintPF's SQL, or
                ' the report reads a different table.
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            bResult = True

        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure, so the connection is released either way.
            cnnSQL.Close() : cnnSQL.Dispose() : cmdSQL.Dispose()
        End Try
        Return bResult
    End Function
#End Region

#Region "Biên bản bàn giao"
    Private Sub PrintPF()
        '------------------------------------Run Report-----------------------------------

        Dim _FR As JS_MenuRun
        _FR = New JS_MenuRun

        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            ' Hands the chosen panel option to the report; PrintCard sets no iOption.
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' For an output name of ABC this reads [zABC_CZ_tmpProductionPF].
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpProductionPF]" 'Table temp of report 
        End With

        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR) ' Run Report
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        '----------------------------------------------------------------------
    End Sub
#End Region

#Region "Thẻ vật tư"
    Private Function RunSP3(ByVal _FR As JS_MenuRun) As Boolean

        Dim bResult As Boolean = False

        Dim cmdSQL As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim cnnSQL As SqlClient.SqlConnection = New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)

        Try
            cnnSQL.Open()
            With cmdSQL
                .Connection = cnnSQL
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "CZ_rptItemCard"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@TranID", "PF")
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With

            bResult = True

        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnnSQL.Close() : cnnSQL.Dispose() : cmdSQL.Dispose()
        End Try
        Return bResult
    End Function
    Private Sub PrintCard()
        '------------------------------------Run Report-----------------------------------

        Dim _FR As JS_MenuRun
        _FR = New JS_MenuRun

        With _FR
            .ModuleID = "CF"
            .ReportID = "Card"
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpItemCard]" 'Table temp of report 
        End With

        If RunSP3(_FR) Then
            MenuFR.JS_MenuFR(_FR) ' Run Report
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        '----------------------------------------------------------------------
    End Sub
#End Region

#Region "Private Sub Statement"
    Private Sub opt1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.Click, opt3.Click
        ' Both option buttons share this handler. It copies the clicked button's Value into the
        ' panel through late binding, and the print handler reads it.
        JS_Panel1.Value = sender.Value
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Only 3 selects the card; every other value, including an untouched panel, falls to
        ' PrintPF.
        Select Case JS_Panel1.Value
            Case 3
                PrintCard()
            Case Else
                PrintPF()
        End Select

    End Sub
#End Region

End Class
