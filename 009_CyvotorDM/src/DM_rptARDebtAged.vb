''' <summary>
''' Collects an aged-debt report's filters (period, branch, debt account, object, day count,
''' options) and prints it. Load sets defaults. The print handler packs the choices into a
''' JS_MenuRun, saves the branch and account selections under the session ID, and opens the report
''' only if both saves and RunAGE1 succeed.
''' </summary>
Public Class DM_rptARDebtAged
    Inherits Libs.JS_Form
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_AccountSelect1.CFID = "AccountID"
        ' Only accounts flagged IsDebt=1 whose AccountID starts with "1" are offered.
        CF_AccountSelect1.SQLFillter = "(IsDebt=1) AND (AccountID LIKE '1%')"
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True
        AP_PeriodDate1.Date2 = Microsoft.VisualBasic.Today
    End Sub
#Region "ActionBar"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oParam As New Libs.JS_MenuRun
        With oParam
            .ReportID = MenuID
            .ModuleID = "DM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            ' The day count from nudiDay is carried in the Year2 field.
            .Year2 = CInt(nudiDay.Value)
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .iData = CByte(JS_iData1.Value)
            .iOption = JS_Option31.Value
            ' The selected texts are joined with no separator between them.
            .OptionText = AP_BranchSelect1.TextSelected + CF_AccountSelect1.TextSelected + CF_ObjectList1.TextSelected
            .CanPrt = CanPrt
        End With
        ' Either save returning False stops printing before RunAGE1 is called.
        If AP_BranchSelect1.Save(oParam.SessionID) = False Then Exit Sub
        If CF_AccountSelect1.Save(oParam.SessionID) = False Then Exit Sub
        Dim oCls As New Cyvotor.DM.DM_ContextMenu
        If oCls.RunAGE1(oParam) Then FR.MenuFR.JS_MenuFR(oParam)
    End Sub
#End Region

End Class
