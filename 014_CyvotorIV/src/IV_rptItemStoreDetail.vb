' A report form that gathers period, branch, account, store, item group and item choices and runs
' an inventory report from them. Load sets the defaults; the print handler packs the choices into
' a JS_MenuRun request, saves the list selections under the form's RowID as the session, and then
' runs the report.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class IV_rptItemStoreDetail
    Inherits JS_Form
    Dim _AP As New JS_APSetup

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optGroup.Value = 3

        ' The quantity option is only shown when _AP.IsVolQty is true.
        optQty.Visible = _AP.IsVolQty
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mJS_MenuRun As New JS_MenuRun

        With mJS_MenuRun
            .iOption = optQty.Value
            ' The report ID joins MenuID, the group option and the quantity option, so group 3
            ' with quantity option 1 gives MenuID & ".31".
            .ReportID = MenuID & "." & optGroup.Value.ToString & .iOption.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            .iData = CByte(JS_iData1.Value)
            .Year1 = optGroup.Value
            .OptionText = AP_BranchSelect1.TextSelected

            .CanPrt = Me.CanPrt
        End With
        ' The selections are saved in this order, and the first save that fails ends printing
        ' before the report runs.
        If Not AP_BranchSelect1.Save(mJS_MenuRun.SessionID) Then Exit Sub
        If Not CF_AccountSelect1.Save(mJS_MenuRun.SessionID) Then Exit Sub
        If Not CF_StoreSelect1.Save(mJS_MenuRun.SessionID) Then Exit Sub
        If Not CF_ItemGrpSelect1.SaveN(mJS_MenuRun.SessionID) Then Exit Sub

        Dim mIV_ContextMenu As New IV_ContextMenu
        ' The report is only shown when RunIVD returns True.
        If mIV_ContextMenu.RunIVD(mJS_MenuRun) Then MenuFR.JS_MenuFR(mJS_MenuRun)
    End Sub

 
End Class
