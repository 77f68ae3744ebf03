Imports Cyvotor.Libs

''' <summary>
''' Opens tax report forms by menu code and shows a drill-down menu for an entry. JS_MenuTX checks
''' permission through JS_MenuAllow, maps one of six TXY codes to a new report form, gives that form
''' the run parameters and permissions, and docks it as a document unless JS_FormLoaded returns
''' True; only a shown form gets an audit entry. Every early exit goes through LineExit, which
''' clears the form reference and resets the wait cursor.
''' </summary>
Public Module MenuTX
    ''' <summary>
    ''' Hàm xử lý các MenuTX
    ''' </summary>
    ''' <param name="_MenuRun">Biến truyền các tham số trong chương trình</param>
    Public Sub JS_MenuTX(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim frmChildForm As JS_Form = Nothing
        Dim _menuAllow As JS_MenuAllow
        '
        _menuAllow = New JS_MenuAllow(_MenuRun.MenuID)
        If _menuAllow.Allow = False Then GoTo LineExit
        '
        Select Case _MenuRun.MenuID
            Case "TXY01"                               'Invoice Payment
                frmChildForm = New TX_rptInvoicePayment
            Case "TXY02"                               'Invoice Verified
                frmChildForm = New TX_rptInvoiceVerified
            Case "TXY03"                               'Purchasing Item without invoice
                frmChildForm = New TX_rptPIIsNoneVAT
            Case "TXY04"                               'Selling Item without invoice
                frmChildForm = New TX_rptSIIsNoneVAT
            Case "TXY05"                               'Processing Finished without invoice
                frmChildForm = New TX_rptOFIsNoneVAT
            Case "TXY06"                               'Transfer Invoice
                frmChildForm = New TX_rptTransferInv
        End Select

        Application.DoEvents()
        ' A code outside TXY01 to TXY06 leaves the form Nothing, so nothing opens and no audit
        ' entry is written.
        If frmChildForm Is Nothing Then GoTo LineExit
        With frmChildForm
            .MenuRun = _MenuRun
            .MenuAllow = _menuAllow
        End With

        ' JS_FormLoaded receives the form after MenuRun and MenuAllow are set on it; when it
        ' returns True, this instance is dropped without being shown.
        If JS_FormLoaded(frmChildForm) Then GoTo LineExit
        '
        With frmChildForm
            .MdiParent = Common.AP_MainForm
            .DockPanel = Common.AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            .Show()
        End With

        'Insert AuditLog
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)

LineExit:
        frmChildForm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    'Drill Down Menu: EntryID to All Reports
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        Dim m_ContextMenu As TX_ContextMenu = New TX_ContextMenu()
        With m_ContextMenu
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            ' MenuLoad runs after MenuRun and EntryID are set and before Show is called at
            ' _FR.Position.
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub

End Module
