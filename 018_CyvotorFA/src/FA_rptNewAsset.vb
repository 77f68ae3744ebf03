' Builds a new fixed asset report screen. On load it resets the period and asset pickers and
' limits the account picker to accounts starting with 21 but not 214. On print it checks the
' period, fills a JS_MenuRun and saves the branch and account choices under the session ID. It
' then runs a stored procedure that fills a table named from the output name, and the report opens
' on that table only if the procedure succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient
Public Class FA_rptNewAsset
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        FA_AssetList1.Data("")
        CF_AccountSelect1.CFID = "AccountID"
        ' For example, account 2112 passes this filter, while 2141 is excluded by the second
        ' condition.
        CF_AccountSelect1.SQLFillter = "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')"
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        If AP_PeriodDate1.BefGet = False Then Exit Sub
        Dim _FR As New JS_MenuRun()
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
            .iData = CByte(JS_iData1.Value)
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & FA_AssetList1.TextSelected
            .CanPrt = CanPrt
            ' Doubling any ] keeps the output name inside the bracketed table name; it must match
            ' the @OutputName sent in RunSP.
            .SQL = "SELECT * FROM [z" & Replace(Cyvotor.Libs.Common.JS_OutputName, "]", "]]") & "_FA_tmpNewAsset]"
        End With
        ' Selections are saved before the procedure runs, and a failed save stops printing.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = True Then Cyvotor.FR.MenuFR.JS_MenuFR(_FR)
    End Sub

    ' Thực hiện thủ tục SP
    Private Function RunSP(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        Dim ret As Boolean = False
        Dim sq As New SqlCommand
        Dim cnn As New SqlConnection(Common.AP_Code.CNN)
        Try
            cnn.Open()
            With sq
                .Connection = cnn
                ' A timeout of 0 lets a long report build run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_rptNewAsset"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@iData", _FR.iData)
                .Parameters.AddWithValue("@OutputName", Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            ret = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            sq.Dispose()
        End Try
        Return ret
    End Function
End Class
