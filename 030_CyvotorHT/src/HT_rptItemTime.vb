' Sets up a report form whose Print button builds a JS_MenuRun request from the on-screen filters,
' saves the branch, department and shift selections under the session ID, then passes the request
' to ItemTime to print. Choosing filter option 3 pins the detail option to 2.
Imports Cyvotor.Libs

Public Class HT_rptItemTime
	Private Sub HT_rptItemTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		HR_EmployeeList1.Data("")
		AP_PeriodDate1.Data("")

		Status = 1
		JS_ActionBar1.PrintEnable = CanPrt
	End Sub

	Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
		Dim obj As New Libs.JS_MenuRun
		With obj
			' The ID joins the detail value with 2 for filter option 3 and 1 otherwise, e.g.
			' detail 1 and filter 1 give MenuID & ".11", filter 3 gives MenuID & ".22".
			.ReportID = MenuID & "." & optDetail.Value.ToString & IIf(optFillter.Value = 3, 2, 1)
			.ModuleID = "HT"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .DepartmentID = AP_DepartmentSelect1.Text
            .EmployeeID = HR_EmployeeList1.Text
            .iOption = optFillter.Value
            .IsChecked = IIf(optDetail.Value = 2, True, False)
			.OptionText = AP_BranchSelect1.TextSelected & AP_DepartmentSelect1.TextSelected & _
                    HR_EmployeeList1.TextSelected
			.CanPrt = CanPrt
		End With

		' Saves run in order and the first failure stops printing, leaving any earlier saves in
		' place.
		If AP_BranchSelect1.Save(obj.SessionID) = False Then Exit Sub
		If AP_DepartmentSelect1.Save(obj.SessionID) = False Then Exit Sub
		If HC_ShiftSelect1.Save(obj.SessionID) = False Then Exit Sub

		Dim objReport As New ItemTime
		objReport.Print(obj)
	End Sub

	Private Sub optFillter_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optFillter.ValueChanged
		If optFillter.Value = 3 Then
			Me.optDetail.Value = 2
			Me.optDetail.Enabled = False
		Else
			Me.optDetail.Enabled = True
		End If
	End Sub

End Class
