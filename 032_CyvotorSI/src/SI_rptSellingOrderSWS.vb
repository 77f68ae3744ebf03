''' <summary>
''' Fills the filter controls when the form loads and, on Print, copies the chosen period, branch,
''' object, salesperson, creator and option into one JS_MenuRun request. The branch selection is
''' saved under the request's session ID before SO_ContextMenu.RunSWS runs. The report opens only
''' after both steps succeed.
''' </summary>
Public Class SI_rptSellingOrderSWS
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AP_PeriodDate1.Data("")

        CF_ObjectList1.Data(1, 1)
        CF_SalesList2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")

        Status = 1
        JS_ActionBar1.PrintEnable = True
        optFillter.Value = 2
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim r As New Cyvotor.Libs.JS_MenuRun

        With r
            .ReportID = MenuID
            .ModuleID = "SI"
            .SessionID = RowID

            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            .BranchID = AP_BranchSelect1.Text

            .ObjectID = CF_ObjectList1.Text

            .EmployeeID = CF_SalesList2.Text
            .CreatorID = AP_UserList1.Text

            .iOption = optFillter.Value
            ' Joins the selected texts of the four filter controls in this order, with no
            ' separator.
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_SalesList2.TextSelected + AP_UserList1.TextSelected

            .CanPrt = CanPrt
        End With

        ' If the branch selection cannot be saved under the session ID, the report is never run.
        If Not AP_BranchSelect1.Save(r.SessionID) Then Exit Sub
        Dim kq As New SO_ContextMenu

        ' JS_MenuFR is called only when RunSWS returns True, so a failed run shows nothing.
        If kq.RunSWS(r) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(r)
        End If
    End Sub


End Class
