''' <summary>
''' Sets up and launches a selling-order report: on load it fills the period, object, sales and user
''' pickers and sets default options, and on print it copies every filter value into one JS_MenuRun
''' object. It then saves the branch selection under that session, runs RunSOP, and only then opens
''' the report through FR.MenuFR; either of the first two returning False stops printing.
''' </summary>
Public Class SI_rptSellingOrderSOP
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 1)
        CF_SalesList2.Data(1, 3)
        AP_UserList1.Data("(IsGroup=0)")
        Me.Status = 1
        JS_ActionBar1.PrintEnable = True

        ' The filter defaults to its second option, and its second and third buttons are moved to
        ' fixed positions.
        optFillter.Value = 2
        optFillter.opt2.Location = New Point(110, 20)
        optFillter.opt3.Location = New Point(230, 20)

    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim oMenuRun As New Libs.JS_MenuRun
        With oMenuRun
            .ReportID = Me.MenuID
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
            .IsViewInfo = optFillter.IsChecked
            ' An optSO value of 1 gives IsChecked 0; any other value gives 1.
            .IsChecked = IIf(optSO.Value = 1, 0, 1)
            ' The selected texts are joined with no separator, in branch, object, sales, user
            ' order.
            .OptionText = AP_BranchSelect1.TextSelected + CF_ObjectList1.TextSelected + CF_SalesList2.TextSelected + AP_UserList1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        If AP_BranchSelect1.Save(oMenuRun.SessionID) = False Then Exit Sub
        Dim oSO_ContextMenu As New SO_ContextMenu
        If oSO_ContextMenu.RunSOP(oMenuRun) = False Then Exit Sub
        FR.MenuFR.JS_MenuFR(oMenuRun)
    End Sub
End Class
