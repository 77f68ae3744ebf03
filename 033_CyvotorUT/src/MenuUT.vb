' Opens the form chosen by a menu ID, after the user's permission for that ID has been checked.
' The form gets the run and permission objects, is docked as a document inside the main window,
' and a "Run" audit entry is written. Every path ends at a shared cleanup label that clears the
' wait cursor.
Imports Cyvotor.Libs


Public Module MenuUT

    Public Sub JS_MenuUT(ByVal _MenuRun As JS_MenuRun)

        Application.UseWaitCursor = False
        Application.DoEvents()

        ' Permission is checked before any form is built, so a denied ID jumps straight to
        ' cleanup.
        Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        Dim Form As JS_Form = Nothing
        If Not _MenuAllow.Allow() Then GoTo L0

        ' An ID not listed here leaves Form as Nothing, which is then handled like a denied menu.
        Select Case _MenuRun.MenuID

            Case "UPI" : Form = New UT_frmImportPI
            Case "USI" : Form = New UT_frmImportSI
            Case "UII" : Form = New UT_frmImportII

            Case "UIE" : Form = New UT_frmImportIE
            Case "UIT" : Form = New UT_frmImportIT
            Case "UPN" : Form = New UT_frmImportPN

            Case "UY01" : Form = New UT_rptAuditLog
            Case "UY02" : Form = New UT_rptAlertLog

            Case "UY11" : Form = New IV_rptItemStoreEnd02C

        End Select

        Application.DoEvents()
        If Form Is Nothing Then GoTo L0

        With Form
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
        End With
        ' When Funs.JS_FormLoaded reports true, the new instance is dropped without being shown or
        ' logged.
        If Funs.JS_FormLoaded(Form) Then GoTo L0

        With Form
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Dock.DockAreas.Document
            .Show()
        End With

        ' This is reached only after Show, so denied, unknown or already-loaded menus write no
        ' "Run" record.
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

L0:
        Form = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False

    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' Any runtime error skips straight to cleanup, so neither the dialog nor the audit entry
        ' happens.
        On Error GoTo L0

        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim Form As JS_Form = Nothing

        Select Case _MenuRun.MenuID

        End Select

        Application.DoEvents()
        If Form Is Nothing Then GoTo L0

        With Form
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry is written only
            ' afterwards.
            .ShowDialog(AP_MainForm)
        End With

        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)


L0:
        Form = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False

    End Sub

    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)

    End Sub

End Module
