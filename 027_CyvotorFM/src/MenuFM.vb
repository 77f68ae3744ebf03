''' <summary>
''' Opens the FM module's forms from menu codes. JS_MenuFM checks the user's permission for the menu
''' ID, builds the matching master or report form and hands it the run and permission objects. It
''' then shows the form docked as an MDI document and writes an audit entry. JS_MenuDlg follows the
''' same pattern for modal dialogs owned by the main form, and both routines send every early exit
''' through the L0 label, which clears the form reference and resets the wait cursor.
''' </summary>
Public Module MenuFM
    Public Sub JS_MenuFM(ByVal _MenuRun As Libs.JS_MenuRun)
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim xForm As Libs.JS_Form = Nothing
        Dim oMenuAllow As New Libs.JS_MenuAllow(_MenuRun.MenuID)
        ' A denied permission jumps straight to cleanup, so no form is built and nothing is
        ' audited.
        If Not oMenuAllow.Allow Then GoTo L0

        Select Case _MenuRun.MenuID
            Case "FMP"
                '▣ Master
                xForm = New FM_frmMaintenancePlan
            Case "FMR"
                xForm = New FM_frmMaintenanceResult
            Case "FMH"
                xForm = New FM_frmRunningHour
            Case "FML"
                xForm = New FM_frmAssetList
            Case "FMG"
                xForm = New FM_frmAssetGrpList
            Case "FMM"
                xForm = New FM_frmModelList
            Case "FMD"
                xForm = New FM_frmDetailList
            Case "FMS"
                xForm = New FM_frmServiceList
            Case "FMC"
                xForm = New FM_frmStatusList
            Case "FMO"
                xForm = New FM_frmSpotList

                '▣ Report
            Case "FMY01"
                xForm = New FM_rptAssetList
            Case "FMY02"
                xForm = New FM_rptAssetStatus
            Case "FMY03"
                xForm = New FM_rptAssetOverPlan
            Case "FMY11"
                xForm = New FM_rptMaintenancePlan
            Case "FMY12"
                xForm = New FM_rptMaintenanceResult
            Case "FMY21"
                xForm = New FM_rptPartBalance
            Case "FMY22"
                xForm = New FM_rptMaintenancePart
            Case "FMY04"
                xForm = New FM_rptPlanOverDue
            Case "FMZ01"
                xForm = New FM_frmPlanGenerate
        End Select

        Application.DoEvents()

        ' Menu IDs not listed in the Select Case leave xForm as Nothing and end here without
        ' showing anything.
        If xForm Is Nothing Then GoTo L0
        With xForm
            .MenuRun = _MenuRun
            .MenuAllow = oMenuAllow
        End With
        ' When JS_FormLoaded reports true, the newly built form is dropped without being shown,
        ' docked or audited.
        If Libs.Funs.JS_FormLoaded(xForm) Then GoTo L0
        With xForm
            .MdiParent = Libs.Common.AP_MainForm
            .DockPanel = Libs.Common.AP_DockPanel
            .DockAreas = Dock.DockAreas.Document
            .Show()
        End With

        ' The audit entry is reached only after a form has been shown.
        Libs.Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
L0:
        xForm = Nothing

        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
    Private Sub JS_MenuDlg(ByVal _MenuRun As Libs.JS_MenuRun, ByVal _MenuAllow As Libs.JS_MenuAllow)
        ' Any runtime error jumps to L0, which skips the audit log but still restores the cursor.
        On Error GoTo L0
        Application.UseWaitCursor = False
        Application.DoEvents()

        Dim xForm As Libs.JS_Form = Nothing
        Select Case _MenuRun.MenuID
        End Select

        Application.DoEvents()

        If xForm Is Nothing Then GoTo L0
        With xForm
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' ShowDialog blocks until the dialog closes, so the audit entry below is written after
            ' the user finishes with it.
            .ShowDialog(Libs.Common.AP_MainForm)

        End With

        Libs.Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
L0:
        xForm = Nothing

        Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub
    Public Sub JS_MenuFR(ByVal _FR As Libs.JS_MenuRun)

    End Sub
End Module
