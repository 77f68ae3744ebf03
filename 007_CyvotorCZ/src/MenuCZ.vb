' Routes menu actions for the CZ forms. JS_PrintCZ maps a menu ID to a document form, shows it
' modally over AP_MainForm, logs a "Print" audit entry and disposes the form. JS_MenuCZ checks the
' menu's permission through JS_MenuAllow and copies the print flag onto it. JS_MenuFR opens a
' context menu for one entry. Both sub routines that use Exi clear the wait cursor on entry and
' again at that label.
Imports Cyvotor
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports System.Windows.Forms
Public Module MenuCZ
    Public Sub JS_MenuCZ(ByVal _MenuRun As JS_MenuRun)
        ' Clearing the wait cursor and pumping messages lets the UI repaint before the permission
        ' check runs.
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim mAllow As JS_MenuAllow
        Dim fForm As JS_Form = Nothing
        mAllow = New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied menu skips straight to cleanup, so nothing is set up or logged.
        If mAllow.Allow = False Then GoTo Exi
        ' The print flag is copied from the run request onto the permission object.
        mAllow.CanPrt = _MenuRun.CanPrt
        Dim mID As String = _MenuRun.MenuID
        Application.DoEvents()
        If fForm Is Nothing = False Then
            With fForm
                .MenuRun = _MenuRun : .MenuAllow = mAllow
            End With
            If JS_FormLoaded(fForm) = True Then GoTo Exi
            With fForm
                .MdiParent = AP_MainForm
                .DockPanel = AP_DockPanel
                .DockAreas = DockAreas.Document
                .Show()
            End With
            JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
        End If
' Cleanup runs on every path, including a permission denial.
Exi:
        fForm = Nothing : Application.DoEvents() : Application.UseWaitCursor = False
    End Sub
    Public Sub JS_PrintCZ(ByVal _MenuRun As JS_MenuRun)
        ' Any runtime error jumps to Exi, which disposes a created form and skips the audit entry.
        On Error GoTo Exi
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim fForm As JS_Form = Nothing
        ' Several IDs share one form. For example, "PV" and "BP" both open CZ_frmCashVoucher, and
        ' "IS", "IR" and "SR" all open CZ_frmIERequired. An ID with no case leaves fForm Nothing.
        Select Case _MenuRun.MenuID
            Case "GJ" : fForm = New CZ_frmGeneralEntry
            Case "PV", "RV", "BR", "BP" : fForm = New CZ_frmCashVoucher
            Case "DR", "DP" : fForm = New CZ_frmPRRequest
            Case "IC" : fForm = New CZ_frmCombine
            Case "IE" : fForm = New CZ_frmIEInventoryIE
            Case "II" : fForm = New CZ_frmIEInventoryII
            Case "IT" : fForm = New CZ_frmTransferItemIT
            Case "TE" : fForm = New CZ_frmTransferItemTE
            Case "TI" : fForm = New CZ_frmTransferItemTI
            Case "IS", "IR" : fForm = New CZ_frmIERequired
            Case "IME", "IMI" : fForm = New CZ_frmIEConfirm
            Case "PR" : fForm = New CZ_frmPurchasingRequest
            Case "PQ" : fForm = New CZ_frmPurchasingQuotation
            Case "PO" : fForm = New CZ_frmPurchasingOrder
            Case "PI" : fForm = New CZ_frmPurchasingItem
            Case "PT" : fForm = New CZ_frmPurchasingReturn
            Case "MP" : fForm = New CZ_frmProductionMP
            Case "PB" : fForm = New CZ_frmProductionPB
            Case "PP" : fForm = New CZ_frmProductionPP
            Case "MQ", "OQ" : fForm = New CZ_frmProductionMQ
            Case "PM" : fForm = New CZ_frmProductionPM
            Case "OM" : fForm = New CZ_frmProcessingOM
            Case "ME", "OE" : fForm = New CZ_frmProductionME
            Case "MI", "OI" : fForm = New CZ_frmProductionMI
            Case "PF" : fForm = New CZ_frmProductionPF
            Case "OF" : fForm = New CZ_frmProcessingOF
            Case "OT" : fForm = New CZ_frmProcessingOT
            Case "PC", "OC" : fForm = New CZ_frmProductionPC
            Case "MR", "OR" : fForm = New CZ_frmProductionMR
            Case "PN" : fForm = New CZ_frmProductionNorm
            Case "SQ" : fForm = New CZ_frmSellingQuotation
            Case "SO" : fForm = New CZ_frmSellingOrder
            Case "SOPA" : fForm = New CZ_frmSellingOrderCZ
            Case "SR" : fForm = New CZ_frmIERequired
            Case "SI" : fForm = New CZ_frmSellingItem
            Case "SIPA" : fForm = New CZ_frmSellingItemCZ
            Case "ST" : fForm = New CZ_frmSellingReturn
            Case "RI" : fForm = New CZ_frmRetailBill
            Case "FN" : fForm = New CZ_frmNewAsset
            Case "FQ" : fForm = New CZ_frmLiquidation
            Case "FT" : fForm = New CZ_frmAssetTransfer
            Case "Inv", "SV" : fForm = New CZ_frmSellingInvoice
        End Select
        Application.DoEvents()
        ' With no matching form there is nothing to print, so no audit entry is written.
        If fForm Is Nothing = True Then GoTo Exi
        With fForm
            ' ShowDialog blocks until the user closes the form, so the audit entry below is
            ' written only after the dialog returns.
            .MenuRun = _MenuRun : .ShowDialog(AP_MainForm)
        End With
        JS_sAuditLog(_MenuRun.MenuID, "Print", "", 0D)
Exi:
        ' A form shown with ShowDialog is not disposed on close, so it is released here
        ' explicitly.
        If fForm IsNot Nothing Then fForm.Dispose()
        fForm = Nothing : Application.DoEvents() : Application.UseWaitCursor = False
    End Sub
    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        Dim fMenu As JS_ContextMenu = New JS_ContextMenu
        With fMenu
            ' MenuRun and EntryID are set before MenuLoad runs, and the menu then appears at the
            ' position carried in the run request.
            .MenuRun = _FR : .EntryID = _FR.EntryID : .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub
End Module
