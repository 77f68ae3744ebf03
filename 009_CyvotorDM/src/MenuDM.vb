' Opens debt-module screens and reports by menu ID. JS_MenuDM checks the ID through JS_MenuAllow
' and maps it to a new JS_Form. It passes the form the run data and permission, docks the form as
' an MDI document unless Funs.JS_FormLoaded reports it loaded, and then writes an audit entry.
' JS_MenuFR shows a DM_ContextMenu at the position carried in the run data. JS_MenuDM and
' JS_MenuDlg clear the wait cursor and pump pending messages before and after their work.
Imports Cyvotor.Libs
Public Module MenuDM

    Public Sub JS_MenuDM(ByVal _MenuRun As JS_MenuRun)
        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()

        Dim ls As JS_Form = Nothing
        Dim lo As New JS_MenuAllow(_MenuRun.MenuID)
        ' When permission is denied, nothing is created and control drops straight to the cleanup
        ' at L0.
        If Not lo.Allow Then
        Else
            ' An ID not listed here leaves ls as Nothing, so the jump below skips showing and
            ' logging.
            Select Case _MenuRun.MenuID
                Case "DM" : ls = New DM_frmDebtList
                Case "DL" : ls = New DM_frmDebtLimit
                Case "DY11" : ls = New DM_rptARDebtDue
                Case "DY12" : ls = New DM_rptARDebtTrial
                Case "DY13" : ls = New DM_rptARObjectTrialWithDue
                Case "DY14" : ls = New DM_rptARSalesmanDue
                Case "DY16" : ls = New DM_rptARInvoiceAged
                Case "DY17" : ls = New DM_rptARInvoiceTrial
                Case "DY25" : ls = New DM_rptARDebtAged
                Case "DY26" : ls = New DM_rptARObjectLedger
                Case "DY27" : ls = New DM_rptARObjectCompared

                Case "DY41" : ls = New DM_rptAPDebtDue
                Case "DY42" : ls = New DM_rptAPDebtTrial
                Case "DY43" : ls = New DM_rptAPObjectTrialWithDue
                Case "DY46" : ls = New DM_rptAPInvoiceAged
                Case "DY47" : ls = New DM_rptAPInvoiceTrial
                Case "DY55" : ls = New DM_rptAPDebtAged
                Case "DY56" : ls = New DM_rptAPObjectLedger
                Case "DY57" : ls = New DM_rptAPObjectCompared

                Case "DY81" : ls = New DM_rptObjectTrial
                Case "DY82" : ls = New DM_rptObjectLedger
                Case "DY83" : ls = New DM_rptObjectCompared
                Case "DY84" : ls = New DM_rptObjectOriginal
                Case "DY85" : ls = New DM_rptDebtConfirm
                Case "DY86" : ls = New DM_rptDebtSchedule
                Case "DY87" : ls = New DM_rptObjectDetail

                Case "DZA" : ls = New DM_frmDebtBalAdj
                Case "DZC" : ls = New DM_frmDebtClear

                Case Else
            End Select
            System.Windows.Forms.Application.DoEvents()
            If ls Is Nothing Then GoTo L0
            ' Run data and permission are set before Show, so they are in place by the time the
            ' form is displayed.
            With ls
                .MenuRun = _MenuRun
                .MenuAllow = lo
            End With
            ' If the form is already loaded, the new instance is never shown and no audit entry is
            ' written.
            If Not Funs.JS_FormLoaded(ls) Then
                With ls
                    .MdiParent = Common.AP_MainForm
                    .DockPanel = Common.AP_DockPanel
                    .DockAreas = Cyvotor.Dock.DockAreas.Document
                    .Show()
                End With
                ' The audit entry is written only after Show, so it records only forms actually
                ' opened.
                Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)
            End If
        End If
' Every path through JS_MenuDM ends here, where the reference is dropped and the cursor is reset.
L0:     ls = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub
    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' On Error GoTo L0
        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()
        Dim ls As JS_Form = Nothing
        Select Case _MenuRun.MenuID
            Case Else
        End Select
        System.Windows.Forms.Application.DoEvents()
        If ls Is Nothing Then GoTo L0
        With ls
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry below is written only
            ' after closing.
            .ShowDialog(Common.AP_MainForm)
        End With
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)
L0:     ls = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        Dim ls As New DM_ContextMenu
        With ls
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            ' MenuRun and EntryID are assigned before MenuLoad runs, and a fresh menu is built on
            ' each call.
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub

End Module
