Imports Cyvotor.Libs

Public Module MenuQC
    ''' <summary>
    ''' Opens the quality-control screen of the menu ID, when the user holds the permission.
    ''' </summary>
    Public Sub JS_MenuQC(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim _frm As JS_Form = Nothing
        ' Holds the user's rights for this menu ID. A form is created only when Allow is True, and
        ' the same object is handed to that form.
        Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        If _MenuAllow.Allow Then
            ' Any other menu ID leaves _frm as Nothing, so nothing opens and no audit row is
            ' written.
            Select Case _MenuRun.MenuID
                Case "QCK" : _frm = New QC_frmChecking
                Case "QCC" : _frm = New QC_frmCheckingCate
                Case "QY01" : _frm = New QC_rptCheckingStatus
            End Select
            Application.DoEvents()
            If _frm IsNot Nothing Then
                With _frm
                    .MenuRun = _MenuRun
                    .MenuAllow = _MenuAllow
                End With
                ' If JS_FormLoaded reports the form as already loaded, the new instance is not
                ' shown and no "Run" row is logged. Otherwise the form docks as a document inside
                ' the main window.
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
        ' The wait cursor is cleared again here, on every path, including when permission is
        ' denied.
        Application.DoEvents() : Application.UseWaitCursor = False
    End Sub
End Module
