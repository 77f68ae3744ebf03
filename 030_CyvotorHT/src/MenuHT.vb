' Opens the screen that belongs to a menu code as a tab in the main window's dock panel, and opens
' report forms by report code. JS_MenuHT checks the user's permission for the code, builds the
' matching form, hands it the run and permission objects, shows it and writes an audit entry.
' Codes it does not list go to JS_MenuDlg, which follows the same steps with a modal dialog.
' JS_MenuFR shows one of three report forms for one employee at a given position.
Imports Cyvotor.Libs
Imports Cyvotor.Dock

Public Module MenuHT

	'================================================================================
	' 進入 1.入力 2.照会 3.出力

	Public Sub JS_MenuHT(ByVal _MenuRun As JS_MenuRun)

		Dim xHR As New JS_HRSetup

		'---------------------------------------------------------------------------
		' 變數初值

		Application.UseWaitCursor = False
		Application.DoEvents()
		Dim xMain As JS_Form = Nothing

		'---------------------------------------------------------------------------
		' 權限判斷

		Dim xMenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
		' Permission is checked before any form is built, so a denied user gets no form instance;
		' the jump still passes through the cursor reset at L_Exit.
		If Not xMenuAllow.Allow Then GoTo L_Exit

		'---------------------------------------------------------------------------
		' 功能鍵開檔

		Select Case _MenuRun.MenuID

				'1.Item
			Case "TPT"
				xMain = New HT_frmItemTimeT
			Case "TPS"
				xMain = New HT_frmItemTimeS
			Case "TPC"
				xMain = New HT_frmItemTimeC
			Case "TPM1"
				xMain = New HT_frmItemGroup
			Case "TPM2"
				xMain = New HT_frmItemPrivate
			Case "TPM3"
				xMain = New HT_frmItemPeriod
			Case "TPM4"
				xMain = New HT_frmItemManager
			Case "TSR"
				xMain = New HT_frmEmployeeRate
			Case "TPP"
				xMain = New HT_frmItemPrice

				'2.Enquiry
			Case "TSM"
				xMain = New HT_frmTimeSheet
			Case "TZM"
				xMain = New HT_frmTimeSheetCheck
			Case "TLE"
				xMain = New HT_frmTimeLateEarly
			Case "TDO"
				xMain = New HT_frmTimeDayOff
			Case "TSD"
				xMain = New HT_frmShiftDefault
			Case "TSS"
				xMain = New HT_frmShiftRegister
			Case "TWS"
				xMain = New HT_frmPeriodList

				'5.過勤補休入力
			Case "TRV"
			Case "TOR"
				xMain = New HT_frmTimeOffRegister
			Case "TVAD"	   ' Adjust
				xMain = New HT_frmVacationLicenseAdj
			Case "TVM"	' 年度設定 
				xMain = New HT_frmVacationLicenseMaster
			Case "TVS"
				xMain = New HT_frmVacationLicenseSeniority

			Case "TY01"
				xMain = New HT_rptTimeCard
			Case "TY02"
				xMain = New HT_rptItemTime
			Case "TY03"
				xMain = New HT_rptOverTime
			Case "TY05"
				xMain = New HT_rptItemPrivate
			Case "TY06"
				xMain = New HT_rptSumTime
			Case "TY07"
				xMain = New HT_rptItemPrice
			Case "TY09"
				xMain = New HT_rptVacationLicense

			Case "TZE"
				xMain = New HT_frmTimeMaster

				'Upload
			Case "TZU1"
				xMain = New HT_frmItemTimeImp
			Case "TZU2"
				xMain = New HT_frmItemPrivateImp

				'U9.Check
			Case "TZU9"
				xMain = New HT_frmTimeCheck

			' Unlisted codes return at once after JS_MenuDlg, skipping L_Exit here; JS_MenuDlg
			' resets the wait cursor itself.
			Case Else
				JS_MenuDlg(_MenuRun, xMenuAllow)
				Exit Sub
		End Select
		Application.DoEvents()
		If xMain Is Nothing Then GoTo L_Exit

		'---------------------------------------------------------------------------
		' 選單參數

		xMain.MenuRun = _MenuRun
		xMain.MenuAllow = xMenuAllow

		'---------------------------------------------------------------------------
		' 開啟 Form 

        If Not Funs.JS_FormLoaded(xMain) Then
            With xMain
                ' MdiParent and DockPanel are set before Show, and DockAreas.Document keeps the
                ' form in the document area of the shared panel.
                .MdiParent = Common.AP_MainForm
                .DockPanel = Common.AP_DockPanel
                .DockAreas = DockAreas.Document
                .Show()
            End With

            ' The audit entry is written only on the path that shows a new form.
            Call Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
        End If
' Shared by the denied, no-form and already-loaded paths.
L_Exit:
		xMain = Nothing

		' 處理
		Application.DoEvents()
		Application.UseWaitCursor = False

	End Sub

	Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)

		' Matches ReportID rather than MenuID; any other report code leaves the method without
		' showing anything.
		Select Case _FR.ReportID

			Case "TY02"
				Dim xForm As New ItemTime
				With xForm
					.MenuRun = _FR
					.EmployeeID = _FR.EmployeeID
					.Show(_FR.Position)
				End With

			Case "TY05"
				Dim xForm As New ItemPrivate
				With xForm
					.MenuRun = _FR
					.EmployeeID = _FR.EmployeeID
					.Show(_FR.Position)
				End With
			Case "TY09.1"
				Dim xForm As New Vacation
				With xForm
					.MenuRun = _FR
					.EmployeeID = _FR.EmployeeID
					.Show(_FR.Position)
				End With
		End Select
	End Sub

	Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)

		' Any runtime error jumps to L_Exit, which skips the audit entry but still resets the
		' cursor.
		On Error GoTo L_Exit
		Application.UseWaitCursor = False
		Application.DoEvents()
		'---------------------------------------------------------------------------
		' 變數初值

		Dim xDlg As JS_Form = Nothing

		Select Case _MenuRun.MenuID
		End Select
		Application.DoEvents()
		If xDlg Is Nothing Then GoTo L_Exit

		'---------------------------------------------------------------------------
		' 選單參數

		xDlg.MenuRun = _MenuRun
		xDlg.MenuAllow = _MenuAllow

		'---------------------------------------------------------------------------
		' 開啟 Form 

		xDlg.ShowDialog(Common.AP_MainForm)

        ' ShowDialog blocks until the dialog closes, so the audit entry is written after the user
        ' closes it.
        Call Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
L_Exit:
		xDlg = Nothing

		' 處理
		Application.DoEvents()
		Application.UseWaitCursor = False

	End Sub
End Module
