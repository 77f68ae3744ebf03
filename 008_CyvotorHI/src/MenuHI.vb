' Opens the screen or report that matches a menu ID. After a permission check, a known ID creates
' its form, which is given the run request and the permission object, docked as a document tab in
' the main window and then audited. Unknown IDs go to a dialog routine that does the same setup
' but shows the form modally. Both routines end at a label that drops the form reference and
' clears the wait cursor, and any runtime error also jumps there.
Imports Cyvotor.Libs

Public Module MenuHI
    Public Sub JS_MenuHI(ByVal _MenuRun As JS_MenuRun)

        On Error GoTo L1

        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim oForm As JS_Form = Nothing

        Dim JSMenu As JS_MenuAllow
        JSMenu = New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied permission goes straight to cleanup, so no form is created and nothing is
        ' audited.
        If Not JSMenu.Allow Then GoTo L1

        Select Case _MenuRun.MenuID
            Case "PIT"
                oForm = New HI_frmPITTable
            Case "IAI"
                oForm = New HI_frmInsuranceAdj
            Case "IAT"
                oForm = New HI_frmPITAdj
            Case "IIP"
                oForm = New HI_frmInsurancePayment
            Case "IPP"
                oForm = New HI_frmPITPayment
            Case "IX05"
                oForm = New HI_frmInsurChanged
            Case "IX06"
                oForm = New HI_frmSicknessMaternity
            Case "IX07"
                oForm = New HI_frmConvalescence
            Case "IX10"
                oForm = New HI_frmInsurCardSuggested

                'Báo cáo
            Case "IY01"
                oForm = New HI_rptPIT
            Case "IY02"
                oForm = New HI_rptPITYearly
            Case "IY04"
                oForm = New HI_rptPITFamilyDepend
            Case "IY05"
                oForm = New HI_rptPITDebt
            Case "IY06"
                oForm = New HI_rptInsurance
            Case "IY07"
                oForm = New HI_rptInsurancePayment
            Case "IY19"
                oForm = New HI_rptInsuranceDebt
                'Tiện ích
            Case "IZ01"
                oForm = New HI_frmInsuranceCalc
            Case "IZ02"
                oForm = New HI_frmPITCalc


            Case Else
                ' Exit Sub skips this routine's cleanup label, because JS_MenuDlg runs the same
                ' cleanup itself.
                JS_MenuDlg(_MenuRun, JSMenu)
                Exit Sub
        End Select

        Application.DoEvents()

        If oForm Is Nothing Then GoTo L1
        With oForm
            .MenuRun = _MenuRun
            .MenuAllow = JSMenu
        End With

        ' When Funs.JS_FormLoaded returns True, the new instance is dropped without being shown
        ' and no audit entry is written.
        If Funs.JS_FormLoaded(oForm) Then GoTo L1
        With oForm
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Dock.DockAreas.Document

            .Show()
        End With

        ' This line is reached only after Show returns without error.
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)

L1:
        oForm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        On Error GoTo L0

        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim oForm As JS_Form = Nothing

        Select Case _MenuRun.MenuID
            Case ""

            Case Else
                GoTo L0
        End Select

        Application.DoEvents()

        If oForm Is Nothing Then GoTo L0
        With oForm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry below is written after
            ' it closes.
            .ShowDialog(AP_MainForm)
        End With
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)

L0:
        oForm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
End Module
