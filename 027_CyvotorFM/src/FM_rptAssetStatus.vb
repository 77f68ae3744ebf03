' Builds an asset status report. On load, the asset group, model and status lists are filled with
' an empty filter and printing is enabled. Print copies the branch, group, model and status
' choices into a JS_MenuRun and saves the branch choice under the session. It then runs the
' FM_rptAssetStatus stored procedure and hands the request to MenuFR only when that procedure
' succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Public Class FM_rptAssetStatus
    Inherits Cyvotor.Libs.JS_Form
   
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Status = 1
        FM_AssetGrpList1.Data("")
        FM_ModelList1.Data("")
        FM_StatusList1.Data("")
        JS_ActionBar1.PrintEnable = True

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR

            .ReportID = MenuID
            .ModuleID = "FM"
            .SessionID = RowID
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FM_AssetGrpList1.Text
            .EntryID = FM_StatusList1.Text
            ' The model ID travels in BankID and the status in EntryID, and RunSP reads them back
            ' from these same fields, so the pairs must stay matched.
            .BankID = FM_ModelList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & FM_AssetGrpList1.TextSelected & FM_ModelList1.TextSelected & FM_StatusList1.TextSelected
            .CanPrt = CanPrt
            ' The table name uses the JS_OutputName value that RunSP also passes as @OutputName,
            ' so the report reads what the procedure wrote.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_FM_tmpAssetStatus]"

        End With
        ' If saving the branch choice fails, printing stops before the procedure runs.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then
            Exit Sub
        End If
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim oSqlCommand As New SqlCommand
        Dim oConnect As SqlConnection = Nothing
        Try
            oConnect = New SqlConnection(AP_Code.CNN())
            oConnect.Open()
            With oSqlCommand
                .Connection = oConnect
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptAssetStatus"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@AssetGrpID", _FR.ItemID)
                .Parameters.AddWithValue("@ModelID", _FR.BankID)
                .Parameters.AddWithValue("@StatusID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            RunSP = True
        Catch ex As Exception
            ' The error is shown and RunSP stays False, so no report opens.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' oConnect is still Nothing if building the connection failed, hence the check.
            If oConnect IsNot Nothing Then
                oConnect.Close()
                oConnect.Dispose()
            End If
            oSqlCommand.Dispose()
        End Try
    End Function
End Class
