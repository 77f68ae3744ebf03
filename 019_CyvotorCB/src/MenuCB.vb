' Routes a cash-book menu ID to its form. JS_MenuCB first checks permission through JS_MenuAllow
' and creates the form matching the ID. It then gives the form the run and the permission. Unless
' JS_FormLoaded reports the form as already loaded, it shows the form docked in the main window
' and writes an audit log entry. JS_MenuDlg follows the same pattern as a modal dialog, but its
' Select Case maps no IDs, so it goes straight to LineExit. JS_MenuFR opens a CB_ContextMenu for
' drill-down from an entry.
Imports Cyvotor.ALL
Imports Cyvotor.Libs

Public Module MenuCB
    ''' <summary>
    ''' Hàm xử lý các MenuCB
    ''' </summary>
    ''' <param name="_MenuRun">Biến truyền các tham số trong chương trình</param>
    ''' <remarks></remarks>
    Public Sub JS_MenuCB(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim frmChildForm As JS_Form = Nothing
        Dim _menuAllow As JS_MenuAllow
        '
        _menuAllow = New JS_MenuAllow(_MenuRun.MenuID)
        ' When access is denied, no form is created and no audit entry is written.
        If _menuAllow.Allow = False Then GoTo LineExit
        '
        Select Case _MenuRun.MenuID
            Case "DR"                                  'Debit Receipt
                frmChildForm = New CB_frmReceiptRequest
            Case "RV"                                  'Receipt Voucher
                frmChildForm = New CB_frmReceiptVoucher
            Case "BR"                                  'Bank Receipt
                ' Bank receipt reuses the receipt voucher class. Its own Name and caption set it
                ' apart from the RV instance.
                frmChildForm = New CB_frmReceiptVoucher
                With frmChildForm
                    .Name = "CB_frmBankReceipt"
                    .Text = "Báo có ngân hàng"
                End With
            Case "DP"                                  'Debit Payment
                frmChildForm = New CB_frmPaymentRequest
            Case "PV"                                  'Payment Voucher
                frmChildForm = New CB_frmPaymentVoucher
            Case "BP"                                 'Bank Payment
                frmChildForm = New CB_frmPaymentVoucher
                With frmChildForm
                    .Name = "CB_frmBankPayment"
                    .Text = "Báo nợ ngân hàng"
                End With
                '
            Case "CBY01"                               'Journal Receipt
                frmChildForm = New CB_rptJournalReceipt
            Case "CBY02"                               'Journal Payment
                frmChildForm = New CB_rptJournalPayment
            Case "CBY03"                               'Journal Receipt & Payment
                frmChildForm = New CB_rptJournalPR
            Case "CBY06"                               'Summary
                frmChildForm = New CB_rptCashPRType
            Case "CBY11"                               'Ledger
                frmChildForm = New CB_rptCashLedger
            Case "CBY12"                               'Trial
                frmChildForm = New CB_rptCashTrial
            Case "CBA"                                 'Cash Balances Adjustment
                frmChildForm = New CB_frmCashBalAdj
                '
            Case "CBS"                                 'Setup
                frmChildForm = New CB_frmSetup
        End Select

        Application.DoEvents()
        ' Menu IDs not listed above leave frmChildForm as Nothing and skip to cleanup.
        If frmChildForm Is Nothing Then GoTo LineExit
        With frmChildForm
            ' Run and permission are set before the JS_FormLoaded check, which receives this
            ' configured form.
            .MenuRun = _MenuRun
            .MenuAllow = _menuAllow
        End With

        ' When JS_FormLoaded returns True, the new form is not shown and no audit entry is
        ' written.
        If JS_FormLoaded(frmChildForm) Then GoTo LineExit
        '
        With frmChildForm
            ' The form becomes a document tab inside the main MDI form's dock panel.
            .MdiParent = Common.AP_MainForm
            .DockPanel = Common.AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            .Show()
        End With

        'Insert AuditLog
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)

' Every path ends here, so the wait cursor is always reset.
LineExit:
        frmChildForm = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' Any runtime error jumps to LineExit, skipping the dialog and the audit entry without a
        ' message.
        On Error GoTo LineExit
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim frmChildForm As JS_Form = Nothing

        '
        Select Case _MenuRun.MenuID
        End Select

        Application.DoEvents()
        If frmChildForm Is Nothing Then GoTo LineExit
        With frmChildForm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            .ShowDialog(Common.AP_MainForm)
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
        ' MenuLoad runs before Show so the menu is filled before it appears at _FR.Position.
        ' Clicks are handled by CB_ContextMenu's MenuClick handler.
        Dim m_ContextMenu As CB_ContextMenu = New CB_ContextMenu()
        With m_ContextMenu
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub

End Module
