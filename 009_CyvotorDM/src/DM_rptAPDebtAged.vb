''' <summary>
''' Report form for aged debts: on load it sets up the period, object and account pickers, and on
''' print it packs the chosen filters into a run object, saves the branch and account selections
''' under the session ID, then runs the report.
''' </summary>
Public Class DM_rptAPDebtAged
    Inherits Libs.JS_Form

#Region "Đối tượng liên quan"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        With CF_AccountSelect1
            .CFID = "AccountID"
            ' Only accounts flagged as debt and whose ID starts with "3" can be picked.
            .SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"
        End With

        MyBase.Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim Run As Libs.JS_MenuRun = New Libs.JS_MenuRun
        With Run
            .ReportID = MenuID
            .ModuleID = "DM"
            .SessionID = RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2

            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' The day count from nudiDay travels in the Year2 field.
            .Year2 = nudiDay.Value

            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = JS_iData1.Value
            .iOption = JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected _
                        & CF_AccountSelect1.TextSelected _
                        & CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
        End With

        ' Both selections are saved under Run.SessionID, and a failed save stops printing before
        ' the report runs.
        If AP_BranchSelect1.Save(Run.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(Run.SessionID) = False Then Exit Sub

        Dim ContextMenu As DM_ContextMenu = New DM_ContextMenu
        ' The result form opens only when RunAGE2 returns True.
        If ContextMenu.RunAGE2(Run) = True Then FR.MenuFR.JS_MenuFR(Run)
    End Sub
#End Region

End Class
