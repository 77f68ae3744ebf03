' Sets up filters for a report of debts due and, on Print, packs the chosen period, branch,
' object, account and option values into a JS_MenuRun. The branch and account selections are saved
' under the form's RowID as session ID, then DM_ContextMenu.RunDUE2 runs, and only its success
' opens the report through MenuFR.
Imports Cyvotor.Libs

Public Class DM_rptAPDebtDue

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.nudiDue.Minimum = 0
        Me.AP_PeriodDate1.Data("")
        Me.CF_ObjectList1.Data(1, 0)
        Me.CF_AccountSelect1.CFID = "AccountID"      ' Kieu du lieu tra ve
        ' Only debt accounts starting with 3 are offered, so 331 passes and 131 does not.
        Me.CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '3%')"      ' Loc du lieu dau vao
        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
        Me.AP_PeriodDate1.Date2 = Today
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oMenuRun As New JS_MenuRun
        With oMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "DM"
            .SessionID = Me.RowID
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1
            .PeriodID2 = Me.AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1
            .Date2 = Me.AP_PeriodDate1.Date2
            ' The two numeric inputs ride in the Year1 and Year2 fields.
            .Year1 = nudiDue.Value
            .Year2 = nudiDay.Value
            .BranchID = Me.AP_BranchSelect1.Text
            .ObjectID = Me.CF_ObjectList1.Text
            .iData = Me.JS_iData1.Value
            .iOption = Me.JS_Option31.Value
            .OptionText = Me.AP_BranchSelect1.TextSelected & Me.CF_AccountSelect1.TextSelected & Me.CF_ObjectList1.TextSelected
            .CanPrt = Me.CanPrt
        End With

        'Save SelectID
        If Not Me.AP_BranchSelect1.Save(oMenuRun.SessionID) Then ' Required
            Exit Sub
        End If
        If Not Me.CF_AccountSelect1.Save(oMenuRun.SessionID) Then ' Required
            Exit Sub
        End If

        Dim oContextMenu As New DM_ContextMenu
        If oContextMenu.RunDUE2(oMenuRun) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(oMenuRun)
        End If
    End Sub

End Class
