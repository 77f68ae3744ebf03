' Builds a part balance report for the FM module from filters the user picks on the form. On load
' the filter lists are filled and the end date is set to today. On Print, the filter values go
' into a JS_MenuRun, and the branch, account, store and item group selections are saved under its
' SessionID. RunSP then runs the FM_rptPartBalance stored procedure. Only if every step succeeds
' does MenuFR show the report from two output tables.
Imports Cyvotor.Libs
Imports Cyvotor.FM.FM_AssetGrpList
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR

Public Class FM_rptPartBalance
    Inherits JS_Form
    Dim CF_AccountSelect1 As New ALL.CF_AccountSelect

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Status = 1
        FM_AssetGrpList1.Data("")
        FM_ModelList1.Data("")
        FM_AssetList1.Data("")
        AP_PeriodDate1.Data("")
        ' CF_ItemList1 is the only list given 7 rather than an empty string.
        CF_ItemList1.Data(7)
        AP_PeriodDate1.Date2 = Today
        JS_ActionBar1.PrintEnable = True
    End Sub

#Region " In ấn & Gọi báo cáo "
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "FM"
            .SessionID = RowID
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .BranchID = AP_BranchSelect1.Text
            ' The filters reuse JS_MenuRun fields: ItemID holds the asset, BankID the model,
            ' EntryID the asset group and JobTitleID the part. RunSP reads them back from these
            ' same fields.
            .ItemID = FM_AssetList1.Text
            .BankID = FM_ModelList1.Text
            .EntryID = FM_AssetGrpList1.Text
            .JobTitleID = CF_ItemList1.Text


            .OptionText = AP_BranchSelect1.TextSelected & FM_AssetGrpList1.TextSelected & FM_ModelList1.TextSelected _
                            & FM_AssetList1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Both table names come from JS_OutputName, which is also passed as @OutputName, so
            ' the report reads what the procedure wrote.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_FM_tmpPartBalance1]"
            .SQL1 = "SELECT * FROM [z" & JS_OutputName & "_FM_tmpPartBalance2]"
        End With

        ' Any save that returns False ends the click before the procedure runs or a report opens.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_StoreSelect1.Save(_FR.SessionID) = False Then Exit Sub
        If CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then Exit Sub
        If RunSP(_FR) = False Then Exit Sub
        MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _result As Boolean = False
        Dim _Comm1 As New SqlCommand
        Dim _Conn As New SqlConnection(AP_Code.CNN)
        Try
            _Conn.Open()
            With _Comm1
                .Connection = _Conn
                ' A timeout of 0 lets a long report run without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FM_rptPartBalance"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@AssetGrpID", _FR.EntryID)
                .Parameters.AddWithValue("@ModelID", _FR.BankID)
                .Parameters.AddWithValue("@AssetID", _FR.ItemID)
                .Parameters.AddWithValue("@PartID", _FR.JobTitleID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _result = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Conn.Close()
            _Conn.Dispose()
            _Comm1.Dispose()
        End Try
        Return _result
    End Function


#End Region

End Class
