Imports Cyvotor.Libs

Public Module MenuRM
    ''' <summary>
    ''' Opens the retail screen of the menu ID, when the user holds the permission. RI is the retail
    ''' bill's transaction too (RM_frmSeriFind opens a bill by it).
    ''' </summary>
    Public Sub JS_MenuRM(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim _frm As JS_Form = Nothing
        Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        If _MenuAllow.Allow Then
            Select Case _MenuRun.MenuID
                Case "RI" : _frm = New RM_frmSellingItem
                Case "RMB" : _frm = New RM_frmRetailList
                Case "RMV" : _frm = New RM_frmVIPList
                Case "RGIF" : _frm = New RM_frmGift
                Case "ROF" : _frm = New RM_frmOffer
                Case "RMC" : _frm = New RM_frmBarcode
                Case "RMF" : _frm = New RM_frmSeriFind
                Case "RMS" : _frm = New RM_frmSetup
                Case "RY01" : _frm = New RM_rptRetailDetail
                Case "RY02" : _frm = New RM_rptRetailSum
                Case "RY03" : _frm = New RM_rptRetailReceipt
                Case "RY04" : _frm = New RM_rptJournalPR
                Case "RY05" : _frm = New RM_rptBirthday
            End Select
            Application.DoEvents()
            If _frm IsNot Nothing Then
                With _frm
                    .MenuRun = _MenuRun
                    .MenuAllow = _MenuAllow
                End With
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
    ''' Retail has no drill-down pop-ups of its own (as MenuFM and MenuBS), so a retail report's
    ''' drill-down does nothing.
    ''' </summary>
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
    End Sub
End Module
