Imports Cyvotor.Libs

''' <summary>
''' Closing stock on the end date of the period, for the branches, stores, item groups and items
''' picked, on the pattern of IV_rptItemStoreEnd: the selections are saved under the form's RowID,
''' IV_rptItemStoreEnd02C fills [z{OutputName}_IV_tmpItemStoreEnd02C] and the report reads it.
''' </summary>
Public Class IV_rptItemStoreEnd02C
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "UT" : .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1 : .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1 : .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .OptionText = AP_BranchSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' Must match the @OutputName passed in RunSP.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_IV_tmpItemStoreEnd02C]"
        End With
        ' The selections are saved under the session ID before the procedure reads them.
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(_FR.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Name As String() = {"@SessionID", "@DateEnd", "@ItemID", "@OutputName"}
        Dim _Value As Object() = {_FR.SessionID, _FR.Date2, _FR.ItemID, Common.JS_OutputName}
        Return Data.JS_fExecuteNonQuery("IV_rptItemStoreEnd02C", _Name, _Value, True)
    End Function
End Class
