' Report filter form: on load it fills the period, object, salesperson and user pickers, and Print
' packs the chosen filters into a JS_MenuRun. It saves the branch choice under the session, then
' shows the report only when SQ_ContextMenu.RunSQO returns True. The option buttons set grbOption
' and enable the period picker only for opt1 or opt4.
#Region "imports"
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.JS_Conn
Imports Cyvotor.FR
Imports Cyvotor.ALL
#End Region
Public Class SI_rptSellingQuotoSQO
    Inherits JS_Form

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SalesList2.Data(1, 3)
        ' Lists only users whose IsGroup is 0.
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim Menu As New JS_MenuRun
        With Menu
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
            ' Selected texts are joined in branch, object, salesperson, user order with no
            ' separator.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & CF_SalesList2.TextSelected & AP_UserList1.TextSelected
            .CanPrt = CanPrt
            ' The source table name embeds JS_OutputName between "z" and "_SI_tmpSellingQuotaSQO".
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_SI_tmpSellingQuotaSQO]"
        End With
        ' If the branch selection cannot be saved, nothing runs.
        If AP_BranchSelect1.Save(Menu.SessionID) = False Then Exit Sub
        Dim Rule As New SQ_ContextMenu
        If Rule.RunSQO(Menu) Then MenuFR.JS_MenuFR(Menu)
    End Sub

    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.Click, opt2.Click, opt4.Click, opt3.Click
        grbOption.Value = CByte(sender.Value)
        sender.Checked = True
        AP_PeriodDate1.Enabled = CObj(IIf(opt1.Checked = True Or opt4.Checked = True, True, False))
    End Sub


End Class
