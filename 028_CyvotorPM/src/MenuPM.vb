''' <summary>
''' Turns a menu identifier into an action in the production module. JS_MenuPM checks the permission
''' object for the identifier and builds the matching form. It gives that form the menu and
''' permission objects, docks it as a document in the main window and writes an audit entry.
''' JS_MenuFR builds and pops up a context menu for three identifiers, and JS_MenuDlg follows the
''' same hand-off but shows its form modally. JS_MenuPM and JS_MenuDlg clear the wait cursor and
''' pump window messages on entry and exit.
''' </summary>
Public Module MenuPM
    Public Sub JS_MenuPM(ByVal _MenuRun As Libs.JS_MenuRun)
        ' Clearing the wait cursor and pumping queued messages lets the cursor change be processed
        ' before any form constructor runs.
        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()
        Dim _MenuAllow As Libs.JS_MenuAllow
        Dim frm As Libs.JS_Form = Nothing
        ' The permission object is built from the same MenuID and later handed to the form, so the
        ' form gets the same object that decided whether it could open.
        _MenuAllow = New Libs.JS_MenuAllow(_MenuRun.MenuID)
        ' When Allow returns False, nothing is created, shown or logged, and control falls through
        ' to the cleanup at L0.
        If _MenuAllow.Allow() Then
            ' Matching is by string on MenuID, and an ID not listed leaves frm as Nothing; for
            ' example "PMY12" creates PM_rptProductionFDetail, while "XYZ" creates nothing.
            Select Case _MenuRun.MenuID
                Case "PB"
                    frm = New PM_frmProductionMaterial
                Case "PP"
                    frm = New PM_frmProductionPlan
                Case "MQ"
                    frm = New PM_frmProductionRequired
                Case "PM"
                    frm = New PM_frmProductionOrder
                Case "ME"
                    frm = New PM_frmProductionMExport
                Case "MI"
                    frm = New PM_frmProductionMImport
                Case "MR"
                    frm = New PM_frmProductionTransfer
                Case "PF"
                    frm = New PM_frmProductionFinished
                Case "MP"
                    frm = New PM_frmProductionMachine
                Case "PC"
                    frm = New PM_frmProductionCompared
                Case "PN"
                    frm = New PM_frmProductionNorm
                Case "PNP"
                    frm = New PM_frmProductivity
                Case "PNE"
                    frm = New PM_frmProductionNormEdit
                Case "PMY12"
                    frm = New PM_rptProductionFDetail
                Case "PMY13"
                    frm = New PM_rptProductionFSum
                Case "PMY11"
                    frm = New PM_rptProductionMDetail
                Case "PMY17"
                    frm = New PM_rptProductionMSum
                Case "PMY14"
                    frm = New PM_rptProductivityMachine
                Case "PMY18"
                    frm = New PM_rptProductivityEmployee
                Case "PMY19"
                    frm = New PM_rptProductionEIMaterial
                Case "PMY20"
                    frm = New PM_rptProductionBalance
                Case "PMS03"
                    frm = New PM_rptProductionSOS
                Case "PMS07"
                    frm = New PM_rptProductionSOP
                Case "PMS06"
                    frm = New PM_rptProductionSOB
                Case "PMY16"
                    frm = New PM_rptProductionOrderPMM
                Case "PMY22"
                    frm = New PM_rptProductionOrderPMS
                Case "PMY23"
                    frm = New PM_rptProductionTrialM
                Case "PMY25"
                    frm = New PM_rptProductionOrderPlanF
                Case "PMY32"
                    frm = New PM_rptProductionOrderPlanM
                Case "PMY29"
                    frm = New PM_rptProductionOrderPMR
                Case "PMYB1"
                    frm = New PM_rptProductionMaterialPBS
                Case "PMYB2"
                    frm = New PM_rptProductionMaterialPBO
                Case "PMYB9"
                    frm = New PM_rptProductionMaterialReCalc
                Case "PMY21"
                    frm = New PM_rptProductionPlanPPP
                Case "PMY15"
                    frm = New PM_rptProductionPlanPPM
                Case "PMY26"
                    frm = New PM_rptProductionPlanPlan
                Case "PMY28"
                    frm = New PM_rptProductionPlanPPR
                Case "PMY27"
                    frm = New PM_rptProductionMachine
                Case "PMSF"
                    frm = New PM_frmSchedulePMF
                Case "PMSM"
                    frm = New PM_frmSchedulePMM
                Case "PMA"
                    frm = New PM_frmProductionPMA
                Case "PMST"
                    frm = New PM_frmProductionPMST
                Case "PMZ99"
                    frm = New PM_frmSetup
            End Select
            System.Windows.Forms.Application.DoEvents()
            ' An unlisted ID goes straight to cleanup, so no form is shown and no audit entry is
            ' written.
            If frm Is Nothing Then GoTo L0
            With frm
                ' MenuRun and MenuAllow are assigned before JS_FormLoaded is called, so that check
                ' receives a form already carrying them.
                .MenuRun = _MenuRun
                .MenuAllow = _MenuAllow
            End With
            ' When JS_FormLoaded returns True, the new form is neither shown nor logged and its
            ' reference is dropped at L0.
            If Libs.Funs.JS_FormLoaded(frm) Then GoTo L0
            With frm
                ' The form is parented to the main MDI form and limited to the document area of
                ' the shared dock panel before Show is called.
                .MdiParent = Libs.Common.AP_MainForm
                .DockPanel = Libs.Common.AP_DockPanel
                .DockAreas = Dock.DockAreas.Document
                .Show()
            End With
            ' The audit entry is written only after Show, with action "Run", an empty third
            ' argument and a decimal zero.
            Libs.Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
        End If
' This is the shared exit for every path, including denied and unknown IDs; it releases the local
' reference and resets the wait cursor again.
L0:
        frm = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub
    ''' <summary>
    ''' Handles only "PB", "PP" and "PM", and any other ID does nothing; each branch assigns MenuRun
    ''' and EntryID, then calls MenuLoad, then shows the menu at _FR.Position.
    ''' </summary>
    Public Sub JS_MenuFR(ByVal _FR As Libs.JS_MenuRun)
        Select Case _FR.MenuID
            Case "PB"
                Dim x As New PB_ContextMenu
                With x
                    .MenuRun = _FR
                    .EntryID = _FR.EntryID
                    .MenuLoad()
                    .Show(_FR.Position)
                End With
                x = Nothing
            Case "PP"
                Dim x As New PP_ContextMenu
                With x
                    .MenuRun = _FR
                    .EntryID = _FR.EntryID
                    .MenuLoad()
                    .Show(_FR.Position)
                End With
                x = Nothing
            Case "PM"
                Dim x As New PM_ContextMenu
                With x
                    .MenuRun = _FR
                    .EntryID = _FR.EntryID
                    .MenuLoad()
                    .Show(_FR.Position)
                End With
                x = Nothing
        End Select
    End Sub
    ''' <summary>
    ''' This is the modal counterpart of JS_MenuPM; the caller supplies the permission object, and
    ''' ShowDialog with the main form as owner means the audit entry is written only after the
    ''' dialog closes.
    ''' </summary>
    Private Sub JS_MenuDlg(ByVal _MenuRun As Libs.JS_MenuRun, ByVal _MenuAllow As Libs.JS_MenuAllow)
        ' Any runtime error jumps to L0, so the cleanup and cursor reset still run.
        On Error GoTo L0
        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()
        Dim x As Libs.JS_Form = Nothing
        Select Case _MenuRun.MenuID

        End Select
        System.Windows.Forms.Application.DoEvents()
        ' With no form selected, the routine goes to cleanup without showing anything or logging.
        If x Is Nothing Then GoTo L0
        With x
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            .ShowDialog(Libs.Common.AP_MainForm)
        End With
        Libs.Subs.JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
L0:
        x = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub
End Module
