' Opens purchasing screens and reports from a menu code. JS_MenuPI checks the caller's permission
' and builds the matching form. It skips the form if Funs.JS_FormLoaded reports it already loaded,
' otherwise docks it as a document in the main window and writes a "Run" audit entry. JS_MenuDlg
' follows the same path but shows the form modally, using a permission object passed in by the
' caller. JS_MenuFR builds a PO_ContextMenu from the run request's entry ID and shows it at the
' requested position.
Imports Cyvotor.Libs

Public Module MenuPI

    '20150103
    Sub JS_MenuPI(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim _MenuAllow As JS_MenuAllow : Dim _Form As JS_Form = Nothing
        _MenuAllow = New JS_MenuAllow(_MenuRun.MenuID)
        ' A denied menu jumps straight to cleanup, so no form is built and nothing is logged.
        If _MenuAllow.Allow = False Then GoTo L0
        ' A code not listed here leaves _Form as Nothing, which the check below turns into a quiet
        ' exit.
        Select Case (_MenuRun.MenuID) '20150103
            Case "PR" : _Form = New PI_frmPurchasingRequest()
            Case "PQ" : _Form = New PI_frmPurchasingQuotation()
            Case "PO" : _Form = New PI_frmPurchasingOrder()
            Case "PI" : _Form = New PI_frmPurchasingItem()
            Case "PT" : _Form = New PI_frmPurchasingReturn()
            Case "VP" : _Form = New PI_frmPurchasingInvoice()
            Case "PA" : _Form = New PI_frmPurchasingAllo()
            Case "BPM" : _Form = New PI_frmPurchasingPrice()
            Case "PIY11" : _Form = New PI_rptPurchasingJournal()
            Case "PIY12" : _Form = New PI_rptPurchasingDetail()
            Case "PIY13" : _Form = New PI_rptPurchasingSum()
            Case "PIY14" : _Form = New PI_rptPurchasingReturn()
            Case "PIY15" : _Form = New PI_rptPurchasingNearest()
            Case "PIY16" : _Form = New PI_rptPurchasingAVG()
            Case "PIY17" : _Form = New PI_rptPurchasingPrice()
            Case "PIY48" : _Form = New PI_rptPurchasingAnalysisIM()
            Case "PIY49" : _Form = New PI_rptPurchasingAnalysis()
            Case "PIY52" : _Form = New PI_rptPurchasingOrderPOS()
            Case "PIY53" : _Form = New PI_rptPurchasingOrderInDue()
            Case "PIY54" : _Form = New PI_rptPurchasingOrderOverDue()
            Case "PIY60" : _Form = New PI_rptPurchasingOrderPlan()
            Case "PIS1" : _Form = New PI_frmSchedulePI()
            Case "PIS" : _Form = New PI_frmSetup()
        End Select
        Application.DoEvents()
        If _Form Is Nothing Then GoTo L0
        With _Form : .MenuRun = _MenuRun : .MenuAllow = _MenuAllow : End With
        ' When JS_FormLoaded returns True, the new instance is dropped without being shown or
        ' audited.
        If Funs.JS_FormLoaded(_Form) = True Then GoTo L0
        With _Form : .MdiParent = Common.AP_MainForm : .DockPanel = Common.AP_DockPanel : .DockAreas = Dock.DockAreas.Document : .Show() : End With
        Call Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", Nothing)
' Every exit path ends here, which clears the wait cursor and releases the local reference.
L0:
        _Form = Nothing : Application.DoEvents() : Application.UseWaitCursor = False
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' Any runtime error jumps to cleanup and skips the remaining steps, including the audit
        ' entry.
        On Error GoTo L0
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim _Form As JS_Form = Nothing
        Select Case _MenuRun.MenuID
        End Select
        Application.DoEvents()
        If _Form Is Nothing Then GoTo L0
        With _Form : .MenuRun = _MenuRun : .MenuAllow = _MenuAllow : .ShowDialog(Common.AP_MainForm) : End With
        Call Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", Nothing)
L0:
        _Form = Nothing : Application.DoEvents() : Application.UseWaitCursor = False
    End Sub

    Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        Dim _Form As New PO_ContextMenu
        With _Form
            ' MenuLoad runs before Show, so the menu is filled before it appears at _FR.Position.
            .MenuRun = _FR : .EntryID = _FR.EntryID : .MenuLoad() : .Show(_FR.Position)
        End With
    End Sub
End Module
