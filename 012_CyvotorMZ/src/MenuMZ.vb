' Routes a menu ID to the form that serves it, after a permission check. IDs in JS_MenuMZ's Select
' open a docked document window in the main form, and "MPN" is passed to another module's menu.
' All other IDs go to JS_MenuDlg, which shows a modal form. JS_MenuFR shows this project's context
' menu at a given position. Every path ends at a cleanup label that clears the wait cursor.
Imports Cyvotor.Libs

Public Module MenuMZ
    Public Sub JS_MenuMZ(ByVal _MenuRun As Libs.JS_MenuRun)
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim frm As Libs.JS_Form = Nothing
        Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied menu opens nothing and writes no audit entry.
        If Not _MenuAllow.Allow Then
            GoTo Finish
        End If

        Select Case _MenuRun.MenuID
            Case "MXU" : frm = New MZ_frmUnFinished
            Case "MXN" : frm = New MZ_frmUnitNorm
            Case "MXS" : frm = New MZ_frmStdFactor
            Case "MXR" : frm = New MZ_frmRatioZ
            Case "MPN" : ALL.MenuAll.JS_MenuERP("PN") : GoTo Finish
            Case "MY01" : frm = New MZ_rptMixedMethodTrial
            Case "MY02" : frm = New MZ_rptMixedMethodCard
            Case "MY03" : frm = New MZ_rptMixedMethodCompared
            Case "MY04" : frm = New MZ_rptMaterialUsed
            Case "MY05" : frm = New MZ_rptFinished
            Case "MY08" : frm = New MZ_rptBomCost
            Case "MY09" : frm = New MZ_rptMixedMethodAnalysis
            Case "MZT" : frm = New MZ_frmCostTransfer62
            Case "MZ1" : frm = New MZ_frmChecking
            Case Else
                ' JS_MenuDlg does nothing for IDs it does not match either.
                JS_MenuDlg(_MenuRun, _MenuAllow)
                GoTo Finish
        End Select

        Application.DoEvents()
        If frm Is Nothing Then GoTo Finish
        With frm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
        End With

        ' If JS_FormLoaded returns True, no new window is shown and no audit entry is written. A
        ' run is logged only when the form is newly shown.
        If Not Libs.JS_FormLoaded(frm) Then
            With frm
                .MdiParent = Common.AP_MainForm
                .DockPanel = Common.AP_DockPanel
                .DockAreas = Cyvotor.Dock.DockAreas.Document
                .Show()
            End With

            Libs.Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)
        End If

Finish:
        frm = Nothing

        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
    Private Sub JS_MenuDlg(ByVal _MenuRun As Libs.JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' Any error, including one raised from the dialog, skips the audit entry and goes to
        ' cleanup, where its message is shown.
        On Error GoTo Cancel
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim frm As Libs.JS_Form = Nothing

        Select Case _MenuRun.MenuID
            Case "MZN" : frm = New MZ_frmBomCost
            Case "MZR" : frm = New MZ_frmNormMethod
            Case "MZC" : frm = New MZ_frmMixedMethod
        End Select

        Application.DoEvents()
        ' An unmatched ID reaches Cancel with Err.Number at 0, so no error message appears.
        If frm Is Nothing Then GoTo Cancel
        With frm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the form closes, so the audit entry below is written after
            ' the user is done.
            .ShowDialog(Common.AP_MainForm)
        End With

        Libs.Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

Cancel:
        If Err.Number <> 0 Then Libs.Subs.JS_sErrShow(Err.Description)
        ' The dispose happens here because modal forms are not disposed when they close.
        If frm IsNot Nothing Then frm.Dispose()
        frm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        Dim fr As New MZ_ContextMenu
        With fr
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            ' EntryID and MenuRun are set before MenuLoad and Show, and the click handler later
            ' reads MenuRun.EntryID.
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub
End Module
