' Builds a selling-quota report from the filters on this form. On load it fills the period,
' object, sales and user pickers. On print it gathers the filters into a JS_MenuRun, saves the
' branch selection under the session ID, and runs RunSQS. It shows the report only when RunSQS
' returns True. The option buttons set the option value and decide whether the period picker is
' usable.
Imports Cyvotor.Libs
Imports Cyvotor.FR
Public Class SI_rptSellingQuotoSQS

#Region "Form Events"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SalesList2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1

        JS_ActionBar1.PrintEnable = True

    End Sub
    
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim cls As New Libs.JS_MenuRun
        With cls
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
            .iOption = grbOption.Value
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_SalesList2.TextSelected & AP_UserList1.TextSelected
            .CanPrt = CanPrt
            ' The table name embeds Common.JS_OutputName, so an output name "A" reads
            ' [zA_SI_tmpSellingQuotaSQS].
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_SI_tmpSellingQuotaSQS]"
        End With

        ' The branch selection is stored under the session before RunSQS; if that save fails,
        ' nothing runs.
        If AP_BranchSelect1.Save(cls.SessionID) = False Then Exit Sub
        Dim obj As New SQ_ContextMenu
        If obj.RunSQS(cls) Then MenuFR.JS_MenuFR(cls)
    End Sub


    Private Sub opt_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles opt1.Click, opt4.Click, opt2.Click, opt3.Click
        ' sender is an untyped Object, so Value and Checked are resolved late, at run time.
        grbOption.Value = sender.Value
        sender.Checked = True
        ' Only opt1 and opt4 use the period; the other two options disable it.
        AP_PeriodDate1.Enabled = IIf(opt1.Checked OrElse opt4.Checked, True, False)
    End Sub

#End Region


End Class
