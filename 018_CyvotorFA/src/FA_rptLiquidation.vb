' Builds and shows the asset liquidation report. Load presets the period, asset and account
' pickers. Print checks the period and packs the filters into a JS_MenuRun, using RowID as the
' session. It then saves the branch and account selections under that session and runs the
' FA_rptLiquidation stored procedure. Only if the procedure succeeds does it open the report
' viewer, whose SQL reads the z<JS_OutputName>_FA_tmpLiquidation table.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.FR.MenuFR

Public Class FA_rptLiquidation

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        FA_AssetList1.Data("")
        CF_AccountSelect1.CFID = "AccountID"
        ' Keeps accounts whose ID starts with 21 except the 214 group, so 2112 passes and 2141 is
        ' dropped.
        CF_AccountSelect1.SQLFillter = "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        If Not AP_PeriodDate1.BefGet Then Exit Sub
        'Xử lý
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FA"
            .SessionID = RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FA_AssetList1.Text
            .iData = JS_iData1.Value

            ' The caption is the three selection texts joined with no separator between them.
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & FA_AssetList1.TextSelected

            .CanPrt = CanPrt
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_FA_tmpLiquidation]"
        End With

        ' If either save fails, printing stops before the procedure runs.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(_FR.SessionID) Then Exit Sub

        'Giải tờ
        If RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim IsResult As Boolean = False
        Dim cmd As SqlCommand = New SqlCommand
        Dim cnn As SqlConnection = New SqlConnection(AP_Code.CNN)

        Try
            cnn.Open()
            With cmd
                .Connection = cnn
                ' Zero removes the command timeout, so a long report waits as long as it takes.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_rptLiquidation"

                .Parameters.AddWithValue("@SessionID", _FR.SessionID)

                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)

                .Parameters.AddWithValue("@AssetID", _FR.ItemID)

                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)

                .ExecuteNonQuery()
            End With
            IsResult = True
        Catch ex As Exception
            ' On any error the message is shown and IsResult stays False, so the caller skips the
            ' viewer.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on both success and failure, so the connection is always released.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
        Return IsResult
    End Function
End Class
