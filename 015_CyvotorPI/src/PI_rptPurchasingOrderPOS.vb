' Builds a purchase-order report from filter controls. On load the pickers are filled and printing
' is enabled. On print, the filters and the chosen option go into a JS_MenuRun, the branch choice
' is saved under the session, and the report opens only if the POS run succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Windows.Forms

Public Class PI_rptPurchasingOrderPOS
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 2)
        CF_ObjectList2.Data(1, 3)
        ' The filter string limits the user list to entries with IsGroup equal to 0.
        AP_UserList1.Data("(IsGroup=0)")

        Me.Status = 1
        Me.JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim r As New JS_MenuRun
        With r
            .ReportID = Me.MenuID
            .ModuleID = "PI"
            .SessionID = Me.RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .EmployeeID = CF_ObjectList2.Text
            .CreatorID = AP_UserList1.Text
            '< Option >
            .iOption = grbOption.Value
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_ObjectList2.TextSelected + AP_UserList1.TextSelected
            .CanPrt = Me.CanPrt
            '</ Option >
            .SQL = "SELECT * FROM [z" + JS_OutputName + "_PI_tmpPurchasingOrderPOS]"
        End With

        ' If saving the branch selection fails, printing stops before the POS run starts.
        If Not AP_BranchSelect1.Save(r.SessionID) Then Return


        Dim PO As New PO_ContextMenu

        ' The report is shown only when RunPOS returns True.
        If PO.RunPOS(r) Then MenuFR.JS_MenuFR(r)

    End Sub

    Private Sub opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        opt1.Click,
        opt2.Click,
        opt3.Click,
        opt4.Click
        '</Selected Option>
        grbOption.Value = sender.Value
        sender.Checked = True

        '</Select Case Enable>
        AP_PeriodDate1.Enabled = IIf(opt1.Checked = True OrElse opt4.Checked = True, True, False)

    End Sub

End Class
