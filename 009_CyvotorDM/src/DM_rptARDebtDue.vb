' Sets up a receivables debt-due report form and, on print, packs the chosen period, branch,
' object, account and numeric filters into a JS_MenuRun. Branch and account selections are saved
' under the form's RowID as the session ID before DM_ContextMenu.RunDUE1 runs. The report is shown
' only when that call returns True.
Imports Cyvotor.Libs

Public Class DM_rptARDebtDue
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        nudiDue.Minimum = 0
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Only accounts flagged as debt whose ID begins with 1 are offered; for example, 131
        ' passes and 331 does not.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '1%')"

        Me.Status = 1

        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim myMenuRun As New Libs.JS_MenuRun
        With myMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "DM"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' The due and day counts travel in the Year1 and Year2 fields.
            .Year1 = Me.nudiDue.Value
            .Year2 = Me.nudiDay.Value
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = Me.JS_iData1.Value
            .iOption = Me.JS_Option31.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_AccountSelect1.TextSelected & CF_ObjectList1.TextSelected
            .CanPrt = Me.CanPrt
        End With

        ' If either save fails, the handler ends before the report runs.
        If Not AP_BranchSelect1.Save(myMenuRun.SessionID) Then Return
        If Not CF_AccountSelect1.Save(myMenuRun.SessionID) Then Return

        Dim cn As New DM_ContextMenu

        If cn.RunDUE1(myMenuRun) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(myMenuRun)
        End If

    End Sub

End Class
