Imports Cyvotor.Libs

''' <summary>
''' A menu ID opens its HR list, import or report form only when JS_MenuAllow grants it, and the
''' form is docked into the main window as a document.
''' </summary>
Public Module MenuHR
	''' <summary>
	''' Opens the HR screen of the menu ID, when the user holds the permission.
	''' </summary>
	Public Sub JS_MenuHR(ByVal _MenuRun As JS_MenuRun)
		Application.UseWaitCursor = False : Application.DoEvents()
		Dim _frm As JS_Form = Nothing
		Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
		' A denied menu ID opens nothing and goes straight to the cleanup at the end.
		If _MenuAllow.Allow = False Then
		Else
			' An ID with no matching case leaves _frm as Nothing, so nothing is shown or logged.
			Select Case _MenuRun.MenuID
				Case "HRE" : _frm = New HR_frmEmployeeList
				Case "HRA" : _frm = New HR_frmAllowanceList
				Case "HRP" : _frm = New HR_frmPregnant
				Case "RZU2" : _frm = New HR_frmEmployeeJobImp
				Case "RZU3" : _frm = New HR_frmEmployeeSalaryImp
				Case "RZU4" : _frm = New HR_frmEmployeeFamilyImp
				Case "RZU5" : _frm = New HR_frmEmployeeSalaryApp
				Case "RZU6" : _frm = New HR_frmEmployeeBankImp

				Case "RE1" : _frm = New HR_rptEmployeeList
				Case "RE2" : _frm = New HR_rptEmployeeSeniority
				Case "RE3" : _frm = New HR_rptEmployeeInsur
				Case "RE4" : _frm = New HR_rptEmployeePIT
				Case "RE5" : _frm = New HR_rptEmployeeDueSalary
				Case "RE6" : _frm = New HR_rptEmployeeDueTrial
				Case "RE7" : _frm = New HR_rptEmployeeDueContract
				Case "RE8" : _frm = New HR_rptEmployeeSalary
				Case "RE9" : _frm = New HR_rptEmployeeQuitNo
				Case "RE10" : _frm = New HR_rptEmployeeBirthDay
				Case "RE11" : _frm = New HR_rptEmployeeUnion
				Case "RE12" : _frm = New HR_rptOrganizationalChart
			End Select
			Application.DoEvents()
			If _frm IsNot Nothing Then
				With _frm
					.MenuRun = _MenuRun
					.MenuAllow = _MenuAllow
				End With
				' When Funs.JS_FormLoaded returns True, the new instance is neither docked, shown
				' nor audited.
				If Not Funs.JS_FormLoaded(_frm) Then
					With _frm
						.MdiParent = AP_MainForm
						.DockPanel = AP_DockPanel
						.DockAreas = Cyvotor.Dock.DockAreas.Document
						.Show()
					End With
					' The audit entry is written only after a form is actually shown, with the
					' action "Run".
					JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
				End If
			End If
		End If
		_frm = Nothing
		Application.DoEvents() : Application.UseWaitCursor = False
	End Sub
End Module
