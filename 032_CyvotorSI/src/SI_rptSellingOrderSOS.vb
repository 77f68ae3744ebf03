''' <summary>
''' Prepares a selling-order report: on load it passes filter arguments to the period, customer,
''' inventory, salesperson and user list controls and enables printing. On print it copies those
''' selections into one JS_MenuRun request, saves the branch selection under the session ID, then
''' runs RunSOS and fills the report only when RunSOS returns True.
''' </summary>
Public Class SI_rptSellingOrderSOS

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_CusObjectList.Data(1, 1)
        CF_InvObjectList.Data(1, 1)
        CF_SalesList2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
        optFillter.Value = 2
        optFillter.opt2.Location = New Point(110, 20)
        optFillter.opt3.Location = New Point(230, 20)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mnrRun As New Libs.JS_MenuRun

        With mnrRun
            ' The report ID is the menu ID plus the optSO value, so optSO 1 gives MenuID & ".1".
            .ReportID = MenuID & "." & optSO.Value.ToString
            .ModuleID = "SI"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_CusObjectList.Text
            ' The inventory list's text is carried in the BankID field.
            .BankID = CF_InvObjectList.Text
            .EmployeeID = CF_SalesList2.Text
            .CreatorID = AP_UserList1.Text
            .iOption = optFillter.Value
            .IsViewInfo = optFillter.IsChecked
            ' This is False when optSO is 1 and True for any other value.
            .IsChecked = CBool(IIf(optSO.Value = 1, 0, 1))
            .OptionText = AP_BranchSelect1.TextSelected & CF_CusObjectList.TextSelected & CF_InvObjectList.TextSelected & CF_SalesList2.TextSelected & AP_UserList1.TextSelected
            .CanPrt = CanPrt
        End With
        ' If saving the branch selection fails, nothing is run or printed.
        If AP_BranchSelect1.Save(mnrRun.SessionID) = False Then Exit Sub
        Dim SO_ContextMenu As New SO_ContextMenu
        If SO_ContextMenu.RunSOS(mnrRun) Then
            FR.MenuFR.JS_MenuFR(mnrRun) ' Chạy dữ liệu và Fill eReport
        End If

    End Sub

End Class
