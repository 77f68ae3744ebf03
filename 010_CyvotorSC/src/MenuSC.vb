' Opens the form that matches a menu ID. JS_MenuSC checks the user's permission for the ID through
' JS_MenuAllow and picks a form class by ID. It hands that form the menu run and permission
' objects, then shows it as a document tab in the main MDI dock panel, unless JS_FormLoaded
' returns True. Only a form that is actually shown writes an audit log entry. Denied IDs,
' unmatched IDs and already-loaded forms all jump to the shared LRelease cleanup, which resets the
' wait cursor.
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports Cyvotor.FR


''' <summary>
''' 進貨驗收Menu
''' </summary>
''' <remarks></remarks>
Public Module MenuSC

#Region "系統設定Menu"

    Public Sub JS_MenuSC(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim _ALLOW As JS_MenuAllow
        Dim _Form As JS_Form = Nothing

        _ALLOW = New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied ID skips form creation, so nothing opens and nothing is audited.
        If Not _ALLOW.Allow Then GoTo LRelease

        Select Case _MenuRun.MenuID
            Case "SCI"
                _Form = New SC_frmImportInspected
            Case "SCE"
                _Form = New SC_frmExportInspected
            Case "SC01"
                _Form = New SC_rptInspectedLogE
            Case "SC02"
                _Form = New SC_rptInspectedLogI
        End Select

        Application.DoEvents()
        ' An ID with no Case branch leaves _Form as Nothing and ends here without an audit entry.
        If _Form Is Nothing Then GoTo LRelease

        With _Form
            .MenuRun = _MenuRun
            .MenuAllow = _ALLOW
        End With

        ' When JS_FormLoaded returns True, the new instance is dropped without being shown or
        ' logged.
        If JS_FormLoaded(_Form) Then GoTo LRelease
        With _Form
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = DockAreas.Document
            .Show()
        End With

        ' Logged only after Show, with an empty detail text and a zero decimal argument.
        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
LRelease:
        _Form = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        On Error GoTo LRelease
        Application.UseWaitCursor = False
        Application.DoEvents()
        Dim _Dlg As JS_Form = Nothing

        Select Case _MenuRun.MenuID
        End Select
        Application.DoEvents()
        If _Dlg Is Nothing Then Exit Sub
        With _Dlg
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            .ShowDialog(AP_MainForm)
        End With
        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
LRelease:
        _Dlg = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

#End Region

#Region "報表"

    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
    End Sub


#End Region

End Module
