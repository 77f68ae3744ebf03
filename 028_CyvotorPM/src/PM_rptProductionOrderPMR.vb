' Collects the filter choices for a production-order report and passes them to the report runner.
' Loading fills the pickers and sets defaults. Printing copies the selections into one JS_MenuRun,
' saves the branch and item-group choices under its session ID, and only then runs the report.
Imports Cyvotor.Libs
Imports System.Windows.Forms
Imports Cyvotor.FR
Imports Cyvotor.ALL

Public Class PM_rptProductionOrderPMR 

#Region "Private constants"

#End Region

#Region "Private members"

#End Region

#Region "Public properties"
#End Region

#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region "Private methods"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")

        CF_ObjectList1.Data(CByte(1), CByte(0))
        CF_ItemList1.Data(CByte(0))

        ' Both user lists get the same filter text; list 1 later supplies ExecutorID and list 2
        ' CreatorID.
        AP_UserList1.Data("(IsGroup=0)")
        AP_UserList2.Data("(IsGroup=0)")

        Status = 1
        JS_ActionBar1.PrintEnable = True

        optFillter.Value = 2

        optFillter.opt2.Location = New Point(120, 20)
        optFillter.opt3.Location = New Point(255, 20)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim Mnu As New JS_MenuRun
        With Mnu
            .ReportID = MenuID
            .ModuleID = "PM"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2

            .BranchID = AP_BranchSelect1.Text
            .ObjectID = CF_ObjectList1.Text
            .ExecutorID = AP_UserList1.Text
            .CreatorID = AP_UserList2.Text
            .ItemID = CF_ItemList1.Text
            .IsChecked = optFillter.IsChecked

            .iOption = optFillter.Value

            ' The selected texts are joined in a fixed order with no separator, and the item group
            ' appears only here and in its own save.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected

            .CanPrt = CanPrt
        End With

        ' No report runs unless both saves succeed, because a failed save returns before RunPMR.
        If Not AP_BranchSelect1.Save(Mnu.SessionID) Then
            Return
        End If

        If Not CF_ItemGrpSelect1.SaveN(Mnu.SessionID) Then
            Return
        End If

        Dim CtxMnu As New PM_ContextMenu

        ' The result is shown only when RunPMR returns True.
        If CtxMnu.RunPMR(Mnu) Then
            FR.MenuFR.JS_MenuFR(Mnu)
        End If
    End Sub

    Private Sub optFillter_CheckedChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles optFillter.CheckedChanged
        ' The first date can be edited only while the option is unchecked.
        AP_PeriodDate1.Date1Enabled = Not optFillter.IsChecked
    End Sub
#End Region

End Class
