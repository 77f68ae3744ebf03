' A report form that fills its filter controls on load and, on print, packs the period, dates,
' selections and option values into a JS_MenuRun. It then saves the branch and item-group
' selections under that run's session ID. Only if both saves and RunPMM return True does it pass
' the run to JS_MenuFR.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Public Class PM_rptProductionOrderPMM
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        AP_PeriodDate1.Data("")
        CF_ObjectList1.Data(1, 0)
        CF_ItemList1.Data(0)
        ' Both user lists are loaded with the same "(IsGroup=0)" filter string.
        AP_UserList1.Data("(IsGroup=0)")
        AP_UserList2.Data("(IsGroup=0)")

        Me.Status = 1

        JS_ActionBar1.PrintEnable = True
        ' Moves the second and third options onto the same row, at x 120 and 255.
        optFillter.opt2.Location = New Point(120, 20)
        optFillter.opt3.Location = New Point(255, 20)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim JS_MenuRun As New Cyvotor.Libs.JS_MenuRun
        With JS_MenuRun
            .ReportID = Me.MenuID
            .ModuleID = "PM"
            .SessionID = Me.RowID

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
            .iOption = CInt(optFillter.Value)
            ' Joins each selector's TextSelected text in a fixed order with no separator; the item
            ' group is included here even though it has no field of its own on the run.
            .OptionText = AP_BranchSelect1.TextSelected & CF_ObjectList1.TextSelected & AP_UserList1.TextSelected & _
                          AP_UserList2.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        ' Both saves are keyed by the session ID set from Me.RowID; a False result ends the
        ' handler before any report runs.
        If AP_BranchSelect1.Save(JS_MenuRun.SessionID) = False Then
            Exit Sub
        End If

        If CF_ItemGrpSelect1.SaveN(JS_MenuRun.SessionID) = False Then
            Exit Sub
        End If

        Dim PM_ContextMenu As New PM_ContextMenu
        If PM_ContextMenu.RunPMM(JS_MenuRun) = True Then
            Cyvotor.FR.MenuFR.JS_MenuFR(JS_MenuRun)
        End If
    End Sub

    Private Sub optFillter_CheckedChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optFillter.CheckedChanged
        ' The start date can be edited only while the filter option is unchecked.
        AP_PeriodDate1.Date1Enabled = Not optFillter.IsChecked
    End Sub
End Class
