' Opens BS module forms from a menu request. JS_MenuBS checks the menu permission, maps the menu
' ID to a form, drops it if that form is already loaded, and otherwise docks it as a document in
' the main window and logs a Run audit entry. JS_MenuDlg follows the same steps for modal dialogs.
' Every early exit goes through Exit_Sub, which resets the wait cursor.
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.FR
Imports Cyvotor.Dock

Public Module MenuBS
    Public Sub JS_MenuBS(_MenuRun As Libs.JS_MenuRun)
        Application.UseWaitCursor = False
        Application.DoEvents()
        '
        Dim oForm As JS_Form = Nothing
        Dim oMenuAllow As Libs.JS_MenuAllow = New Libs.JS_MenuAllow(_MenuRun.MenuID)
        '
        If Not oMenuAllow.Allow() Then
            GoTo Exit_Sub
        End If
        '
        Select Case _MenuRun.MenuID
            Case "BSG" : oForm = New BS_frmGroupList
            Case "BSI" : oForm = New BS_frmKPIList
            Case "BSP" : oForm = New BS_frmPlan
            Case "BSRR" : oForm = New BS_frmResultRatio
            Case "BSZ9" : oForm = New BS_frmResultRatioImp
        End Select
        '
        Application.DoEvents()
        '
        If oForm Is Nothing Then
            GoTo Exit_Sub
        End If
        With oForm
            .MenuRun = _MenuRun
            .MenuAllow = oMenuAllow
        End With
        '
        If Funs.JS_FormLoaded(oForm) Then
            GoTo Exit_Sub
        End If
        With oForm
            .MdiParent = Common.AP_MainForm
            .DockPanel = Common.AP_DockPanel
            .DockAreas = DockAreas.Document
            .Show()
        End With
        '
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
        '
Exit_Sub:
        oForm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
    Private Sub JS_MenuDlg(_MenuRun As Libs.JS_MenuRun, _MenuAllow As Libs.JS_MenuAllow)
        '
        On Error GoTo Exit_Sub
        '
        Application.UseWaitCursor = False
        Application.DoEvents()
        '
        Dim oForm As JS_Form = Nothing
        '
        Select Case _MenuRun.MenuID
        End Select
        '
        Application.DoEvents()
        '
        If oForm Is Nothing Then
            GoTo Exit_Sub
        End If
        With oForm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry is written only after
            ' it returns.
            .ShowDialog(Common.AP_MainForm)
        End With
        '
        Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
        '
Exit_Sub:
        oForm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Public Sub JS_MenuFR(_FR As Libs.JS_MenuRun)
    End Sub
End Module
