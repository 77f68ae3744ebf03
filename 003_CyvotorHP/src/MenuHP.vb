' Turns menu IDs into personnel and salary forms. JS_MenuHP checks the user's permission for the
' ID and builds the matching form. IDs it does not know go to JS_MenuDlg, which shows modal
' dialogs. A new form is docked as a document in the main window and logged for audit. JS_MenuFR
' separately maps report IDs to viewers opened for one employee.
Imports Cyvotor.Libs

Public Module MenuHP
	''' <summary>
	''' 編號執行對應做法(人事差勤)
	''' </summary>
	''' <remarks>
	''' Dialog:有限制單一視窗時使用
	''' </remarks>
	Public Sub JS_MenuHP(ByVal _MenuRun As JS_MenuRun)
		Application.UseWaitCursor = False : Application.DoEvents()
		Dim _frm As JS_Form = Nothing
		Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
		' A denied ID opens nothing, but the wait cursor is still reset at the end.
		If _MenuAllow.Allow = False Then
		Else
			'+++++帳號權限到好的選單再加寫於此 
			Select Case _MenuRun.MenuID
				Case "HPA" : _frm = New HP_frmAllowanceAdj '調薪
				Case "HPP" : _frm = New HP_frmSalaryPayment '待發放薪資
				Case "PY21" : _frm = New HP_rptItemSalary
				Case "PY22" : _frm = New HP_rptItemTime
				Case "PY23" : _frm = New HP_rptItemPrivate
				Case "PY24" : _frm = New HP_rptItemPayslip
				Case "PY25" : _frm = New HP_rptSalaryCalc
				Case "PY05" : _frm = New HP_rptBankPayment
				Case "PY11" : _frm = New HP_rptCashPayment
				Case "PY06" : _frm = New HP_rptAdvance
				Case "PY07" : _frm = New HP_rptAllowance
				Case "PY08" : _frm = New HP_rptException
				Case "PY10" : _frm = New HP_rptSalaryDebt
				Case "PY97" : _frm = New HP_rptSalaryDiff
				Case "PY98" : _frm = New HP_rptSalaryAnalysis
				Case "PY99" : _frm = New HP_rptSalaryAVG

				Case "PZ01" : _frm = New HP_frmSalaryMaster_Post
				Case "PZ02" : _frm = New HP_frmAllowanceCalc

				' Returns at once, so the reset below is skipped; JS_MenuDlg resets the cursor
				' itself.
				Case Else : JS_MenuDlg(_MenuRun, _MenuAllow) : Exit Sub
			End Select
			'--------有權限一定要再開新視窗----------
			Application.DoEvents()
			If _frm IsNot Nothing Then
				With _frm
					.MenuRun = _MenuRun
					.MenuAllow = _MenuAllow
				End With
				' Docking, showing and the audit entry happen only when Funs.JS_FormLoaded returns
				' False; otherwise the new instance is dropped unshown.
				If Not Funs.JS_FormLoaded(_frm) Then
					With _frm
						.MdiParent = AP_MainForm
						.DockPanel = AP_DockPanel
						.DockAreas = Cyvotor.Dock.DockAreas.Document
						.Show()
					End With
					JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
				End If
			End If
		End If
		_frm = Nothing
		Application.DoEvents() : Application.UseWaitCursor = False
	End Sub
	''' <summary>
	''' Dialog:有限制單一視窗時使用
	''' </summary>
	Private Sub JS_MenuDlg(_MenuRun As JS_MenuRun, _MenuAllow As JS_MenuAllow)
		' Any error jumps to ShowMsgE, which shows it and leaves without resetting the cursor.
		On Error GoTo ShowMsgE
		Application.UseWaitCursor = False : Application.DoEvents()
		Dim _frm As JS_Form = Nothing
		' Every ID, "TWDP" included, leaves _frm as Nothing, so the check below exits without
		' showing a dialog.
		Select Case _MenuRun.MenuID
			Case "TWDP"
			Case Else
		End Select
		'--------------------------------
		Application.DoEvents()
		If _frm Is Nothing Then Exit Sub
		With _frm
			.MenuRun = _MenuRun
			.MenuAllow = _MenuAllow
			' ShowDialog blocks, so the audit entry is written only after the dialog closes.
			.ShowDialog(AP_MainForm)
		End With
		JS_sAuditLog(_MenuRun.MenuID, "Run", "")
		_frm = Nothing
		Application.DoEvents() : Application.UseWaitCursor = False
		Exit Sub
ShowMsgE:
		ComonMessage()
	End Sub
	''' <summary>
	''' Shows the error that ended JS_MenuDlg.
	''' </summary>
	Private Sub ComonMessage()
		JS_sErrShow(Err.Description)
	End Sub
	''' <summary>
	''' 編號執行對應做法(FR報表)
	''' </summary>
	Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
		' Matches ReportID, not MenuID; IDs not listed do nothing.
		Select Case _FR.ReportID
			Case "PY21"
				Dim _frm As New HP_ItemPayslip
				With _frm
					.MenuRun = _FR
					.EmployeeID = _FR.EmployeeID
					.Show(_FR.Position)
				End With
			Case "PY071"
				Dim _frm As New HP_Allowance
				With _frm
					.MenuRun = _FR
					.EmployeeID = _FR.EmployeeID
					.Show(_FR.Position)
				End With
			Case "PY081"
				Dim _frm As New HP_Exception
				With _frm
					.MenuRun = _FR
					.EmployeeID = _FR.EmployeeID
					.Show(_FR.Position)
				End With
		End Select
	End Sub
End Module
