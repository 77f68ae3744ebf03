' Opens the inventory-module form that matches a menu request. Permission is checked first, the
' menu ID then picks a form, and that form receives the run and permission objects. Unless it is
' already loaded, the form is docked as a document in the main window, and an audit entry is
' written only after it is shown. A second entry point builds an OM_ContextMenu for a record and
' shows it at the requested position. Every path ends at the EndSub label, which clears the wait
' cursor.
Imports System.Windows.Forms
Imports Cyvotor.Libs
Public Module MenuOM

    ''' <summary>库存管理菜单</summary>
    Public Sub JS_MenuOM(ByVal _MenuRun As JS_MenuRun)
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        Dim frmDlg As JS_Form = Nothing
        ' When permission is denied, control jumps straight to cleanup, so no form is created and
        ' nothing is logged.
        If Not MenuAllow.Allow Then GoTo EndSub

        ' An ID not listed here leaves frmDlg as Nothing, and the check after the Select then
        ' exits without showing anything.
        Select Case _MenuRun.MenuID
            Case "OQ" : frmDlg = New OM_frmProcessingRequired
            Case "OM" : frmDlg = New OM_frmProcessingOrder
            Case "OE" : frmDlg = New OM_frmProcessingMExport
            Case "OI" : frmDlg = New OM_frmProcessingMImport
            Case "OR" : frmDlg = New OM_frmProcessingTransfer
            Case "OF" : frmDlg = New OM_frmProcessingFinished
            Case "OT" : frmDlg = New OM_frmProcessingReturn
            Case "OV" : frmDlg = New OM_frmProcessingInvoice
            Case "OC" : frmDlg = New OM_frmProcessingCompared
            Case "OPM" : frmDlg = New OM_frmProcessingPrice

                ''清单
            Case "OY11" : frmDlg = New OM_rptProcessingTrial
            Case "OY12" : frmDlg = New OM_rptProcessingEnd
            Case "OY13" : frmDlg = New OM_rptProcessingCompared
            Case "OY15" : frmDlg = New OM_rptProcessingDetail
                ''对比分析表
            Case "OY19" : frmDlg = New OM_rptProcessingConfront
                ''账务报表
            Case "OY51" : frmDlg = New OM_rptObjectStoreTrial1
            Case "OY52" : frmDlg = New OM_rptObjectStoreEnd1
            Case "OY55" : frmDlg = New OM_rptObjectStoreDetail1
            Case "OY61" : frmDlg = New OM_rptObjectStoreTrial6
            Case "OY62" : frmDlg = New OM_rptObjectStoreEnd6
            Case "OY65" : frmDlg = New OM_rptObjectStoreDetail6

            Case "OY81" : frmDlg = New OM_rptObjectStoreTrial5
            Case "OY82" : frmDlg = New OM_rptObjectStoreEnd5
            Case "OY85" : frmDlg = New OM_rptObjectStoreDetail5
            Case "OMZS"
                frmDlg = New OM_frmSetup
        End Select
        Application.DoEvents()
        If frmDlg Is Nothing Then GoTo EndSub

        With frmDlg
            .MenuRun = _MenuRun
            .MenuAllow = MenuAllow
        End With
        ' When JS_FormLoaded returns true, this new instance is abandoned without being docked,
        ' shown or audited.
        If JS_FormLoaded(frmDlg) Then GoTo EndSub

        With frmDlg
            ' The MDI parent, dock panel and dock area are assigned before Show, so the form opens
            ' docked as a document tab.
            .MdiParent = Common.AP_MainForm
            .DockPanel = Common.AP_DockPanel
            .DockAreas = Cyvotor.Dock.DockAreas.Document
            .Show()
        End With
        ' The audit entry is reached only after a form has actually been shown.
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
EndSub:
        frmDlg = Nothing : Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub

    ''' <summary>库存管理菜单</summary>
    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)

        On Error GoTo EndSub
        Application.UseWaitCursor = False : Application.DoEvents()
        Dim frmDlg As JS_Form = Nothing
        Select Case _MenuRun.MenuID
            Case "OQ"
            Case Else
        End Select
        Application.DoEvents()
        If frmDlg Is Nothing Then GoTo EndSub

        With frmDlg
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            ' The dialog is modal and owned by the main form, so the audit call below runs only
            ' after it closes.
            .ShowDialog(Common.AP_MainForm)
        End With
        Call JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0D)
EndSub:
        frmDlg = Nothing : Application.DoEvents()
        Application.UseWaitCursor = False
    End Sub



    ''' <summary>盘点单据快捷菜单</summary>
    Public Sub JS_MenuFR(ByVal _FR As Libs.JS_MenuRun)
        Dim Menu As New OM_ContextMenu
        With Menu
            ' MenuRun and EntryID are set before MenuLoad, so the menu is built with this record's
            ' context.
            .MenuRun = _FR
            .EntryID = _FR.EntryID
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub


End Module
