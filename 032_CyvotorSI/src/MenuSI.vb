' Opens selling-module screens from a menu identifier. JS_MenuSI checks permission through
' JS_MenuAllow and maps the identifier to a form. It gives the form the run and permission
' objects, then docks and shows it unless JS_FormLoaded reports it already loaded. It writes an
' audit entry only after a successful show. JS_MenuFR builds a context menu for an entry and shows
' it at a given position.
Imports Cyvotor.Libs

Public Module MenuSI

    Sub JS_MenuSI(ByVal _MenuRun As JS_MenuRun)
        ' Clearing the wait cursor and pumping pending messages lets the UI repaint before a form
        ' is constructed.
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim _Form As JS_Form = Nothing

        ' Permission is checked once per run by menu ID. A denied ID jumps straight to cleanup, so
        ' no form is created and no audit entry is written.
        Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        If Not _MenuAllow.Allow Then GoTo L0

        ' An ID not listed here leaves _Form as Nothing, which the check after the Select turns
        ' into a silent return.
        Select Case _MenuRun.MenuID
            Case "SQ" : _Form = New SI_frmSellingQuotation()
            Case "SO" : _Form = New SI_frmSellingOrder()
            Case "SI" : _Form = New SI_frmSellingItem()
            Case "ST" : _Form = New SI_frmSellingReturn()
            Case "SV" : _Form = New SI_frmSellingInvoice()
            Case "SPI" : _Form = New SI_frmPackingList()
            Case "SMP" : _Form = New SI_frmMasterPlan()
            Case "SP" : _Form = New SI_frmSellingPlan()
            Case "SD" : _Form = New SI_frmSellingDisc()
            Case "SPM" : _Form = New SI_frmSellingPrice()
            Case "SPS" : _Form = New SI_frmSellingPriceStd()

            Case "SIY11" : _Form = New SI_rptSellingJournal()
            Case "SIY12" : _Form = New SI_rptSellingDetail()
            Case "SIY13" : _Form = New SI_rptSellingSum()
            Case "SIY16" : _Form = New SI_rptSellingReturn()
            Case "SIY17" : _Form = New SI_rptSellingNearest()
            Case "SIY18" : _Form = New SI_rptSellingAVG()
            Case "SIY19" : _Form = New SI_rptSellingPlanStatus()
            Case "SIY20" : _Form = New SI_rptSellingReceipt()
            Case "SIY71" : _Form = New SI_rptMasterPlanDetail()
            Case "SIY72" : _Form = New SI_rptMasterPlanSum()
            Case "SIY76" : _Form = New SI_rptMasterPlanSchedule()


            Case "SIY90" : _Form = New SI_rptSellingCom()
            Case "SIY98" : _Form = New SI_rptSellingAnalysisIM()
            Case "SIY99" : _Form = New SI_rptSellingAnalysis()


            Case "SIY52" : _Form = New SI_rptSellingOrderSOS()
            Case "SIY53" : _Form = New SI_rptSellingOrderSOP()
            Case "SIY54" : _Form = New SI_rptSellingOrderSWS()
            Case "SIY55" : _Form = New SI_rptSellingOrderCancel()
            Case "SIY56" : _Form = New SI_rptSellingOrderInDue()
            Case "SIY57" : _Form = New SI_rptSellingOrderOverDue()
            Case "SIY58" : _Form = New SI_rptSellingOrderSales()
            Case "SIY59" : _Form = New SI_rptBorrowSO()
            Case "SIY60" : _Form = New SI_rptSellingOrderPlan()

            Case "SIY91" : _Form = New SI_rptSellingQuotoSQS()
            Case "SIY92" : _Form = New SI_rptSellingQuotoSQO()

            Case "SIS1" : _Form = New SI_frmScheduleSI()
            Case "SIS2" : _Form = New SI_frmScheduleSO()
            Case "SIS3" : _Form = New SI_frmScheduleMP()
            Case "SIS" : _Form = New SI_frmSetup()

            Case "SPA" : _Form = New SI_frmSellingPriceCZ()
            Case "SOPA" : _Form = New SI_frmSellingOrderCZ()

            Case "SIPA"
                _Form = New SI_frmSellingItemCZ()

        End Select

        Application.DoEvents()
        If _Form Is Nothing Then GoTo L0

        ' Both objects are assigned before the loaded check and before Show, so the form already
        ' holds them when it is displayed.
        With _Form
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
        End With

        ' When JS_FormLoaded returns True, the new instance is discarded unshown and no audit
        ' entry is written.
        If JS_FormLoaded(_Form) Then GoTo L0
        With _Form
            ' The form becomes a document tab inside the main window's dock panel rather than a
            ' floating window.
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            .Show()
        End With

        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)

' This is the shared exit for denied, unmapped and already-loaded cases. It drops the local
' reference and leaves the cursor normal.
L0:
        _Form = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)
        ' Any runtime error jumps to cleanup, skipping both ShowDialog and the audit entry.
        On Error GoTo L0

        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim _Form As JS_Form = Nothing

        Select Case _MenuRun.MenuID

        End Select

        Application.DoEvents()
        If _Form Is Nothing Then Exit Sub

        With _Form
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry below is written only
            ' afterwards.
            .ShowDialog(AP_MainForm)
        End With

        JS_sAuditLog(_MenuRun.MenuID, "Run", "")

L0:
        _Form = Nothing
        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    Sub JS_MenuFR(ByVal _FR As JS_MenuRun)
        ' Only "SO" and "SQ" produce a context menu, and other IDs do nothing. MenuLoad runs after
        ' EntryID is set and before Show, so the items can depend on that entry.
        Select Case _FR.MenuID
            Case "SO"
                Dim _Form As New SO_ContextMenu()
                With _Form
                    .MenuRun = _FR
                    .EntryID = _FR.EntryID
                    .MenuLoad()
                    .Show(_FR.Position)
                End With
            Case "SQ"
                Dim _Form As New SQ_ContextMenu()
                With _Form
                    .MenuRun = _FR
                    .EntryID = _FR.EntryID
                    .MenuLoad()
                    .Show(_FR.Position)
                End With

        End Select
    End Sub


End Module
