' Builds a fixed-asset depreciation report. On load, the period and asset pickers are filled and
' the account picker is limited to chosen account IDs. Printing checks the period, then collects
' the form's selections into a JS_MenuRun. It saves the branch and account selections under the
' session ID and runs the FA_rptDepreciation stored procedure. Only if that succeeds does MenuFR
' show rows read from the output table.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports System.Windows.Forms
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class FA_rptDepreciation

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_Period1.Data("")
        FA_AssetList1.Data("")
        With CF_AccountSelect1
            .CFID = "AccountID"
            ' An account such as 2113 passes this filter, while 2141 is excluded because it starts
            ' with 214.
            .SQLFillter = "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')"
        End With
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        If AP_Period1.BefGet = False Then Exit Sub
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = Me.MenuID
            .ModuleID = "FA"
            .SessionID = Me.RowID
            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2
            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = FA_AssetList1.Text
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + FA_AssetList1.TextSelected
            .CanPrt = Me.CanPrt
            ' Closing brackets are doubled so the name stays one bracketed identifier, for example
            ' z + JS_OutputName + _FA_tmpDepreciation.
            .SQL = "SELECT * FROM [z" & JS_OutputName.Replace("]", "]]") & "_FA_tmpDepreciation]"
        End With

        ' Both saves happen before RunSP, and either failing stops the print without running the
        ' procedure.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then MenuFR.JS_MenuFR(_FR)
    End Sub

    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim bReturn As Boolean = False
        Dim PCM As New SqlCommand
        Dim PCN As New SqlConnection(AP_Code.CNN)
        Try
            PCN.Open()
            With PCM
                .Connection = PCN
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_rptDepreciation"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@PeriodID1", _FR.PeriodID1)
                .Parameters.AddWithValue("@PeriodID2", _FR.PeriodID2)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            bReturn = True
        Catch ex As Exception
            ' The error is shown and bReturn stays False, so no report is opened.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            PCN.Close()
            PCN.Dispose()
            PCM.Dispose()
        End Try
        Return bReturn
    End Function

End Class
