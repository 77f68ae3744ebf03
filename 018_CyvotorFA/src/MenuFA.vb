' Opens fixed-asset screens from menu commands and shows a context menu for entries. JS_MenuFA
' checks the permission for a menu ID, creates the matching form, hands it the run request and
' permission, and docks it as an MDI document unless JS_FormLoaded reports it as loaded.
' JS_MenuDlg shows a form modally over AP_MainForm. JS_MenuFR loads and shows FA_ContextMenu.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Cyvotor.Dock
Imports Cyvotor.Libs

Public Module MenuFA

    Public Sub JS_MenuFA(ByVal _MenuRun As JS_MenuRun)

        ' Clears any wait cursor left by the caller and lets pending UI messages run before a form
        ' is built.
        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()

        ' R1 holds the permission for this menu ID; when Allow is False no form is created and
        ' control jumps to the cleanup at Line1.
        Dim R1 As New Libs.JS_MenuAllow(_MenuRun.MenuID), R2 As Libs.JS_Form = Nothing
        If R1.Allow = False Then
            GoTo Line1
        End If

        ' Each listed ID creates a new form; an ID not listed, such as "FX", leaves R2 Nothing, so
        ' the routine exits below.
        Select Case _MenuRun.MenuID
            'Live Older -----------------------------------------
            Case "FN" : R2 = New FA_frmNewAsset()
            Case "FU" : R2 = New FA_frmReturnAsset()
            Case "FQ" : R2 = New FA_frmLiquidation()
            Case "FA" : R2 = New FA_frmAdjustment()
            'Live Newer -----------------------------------------
            Case "FAL" : R2 = New FA_frmAssetList()
            Case "FB" : R2 = New FA_frmFAMaster()
            Case "FC" : R2 = New FA_frmPrecostList()
            Case "FR" : R2 = New FA_frmPrecostAllo()
            Case "FM" : R2 = New FA_frmCardList()
            Case "FT" : R2 = New FA_frmAssetTransfer()
                'Reports
                '----------------------------------------------
                Case "FAY11" : R2 = New FA_rptDepreciation()
                Case "FAY12" : R2 = New FA_rptCardDetail()
                Case "FAY13" : R2 = New FA_rptNewAsset()
                Case "FAY14" : R2 = New FA_rptLiquidation()
                Case "FAY15" : R2 = New FA_rptDepreciationLess()
                Case "FAY16" : R2 = New FA_rptStatus()
                Case "FAY17" : R2 = New FA_rptHistory()
                'Less Macth
                '-----------------------------------------------
                Case "FAY51" : R2 = New FA_rptPrecostAllo()
                'Calc
                '---------------------------------------------------
                Case "FZA" : R2 = New FA_frmDepreciation()
                Case "FZC" : R2 = New FA_frmPrecostAllo_Calc()
            Case Else

        End Select

        System.Windows.Forms.Application.DoEvents()
        If R2 Is Nothing Then
            GoTo Line1
        End If

        ' These are set before JS_FormLoaded, so that check and the form both see the request and
        ' permission.
        With R2
            .MenuRun = _MenuRun
            .MenuAllow = R1
        End With

        ' When JS_FormLoaded returns True, the new instance is dropped unshown and no audit entry
        ' is written.
        If JS_FormLoaded(R2) = True Then
            GoTo Line1
        End If
        With R2
            .MdiParent = AP_MainForm
            .DockPanel = AP_DockPanel
            .DockAreas = DockAreas.Document
            .Show()
        End With
        ' Written only after Show, so denied, unknown or already loaded requests leave no "Run"
        ' entry.
        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

Line1:
        R2 = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False
    End Sub

    Private Sub JS_MenuDlg(ByVal _MenuRun As JS_MenuRun, ByVal _MenuAllow As JS_MenuAllow)

        ' Any runtime error jumps to Line1, so the cursor reset still runs.
        On Error GoTo Line1

        System.Windows.Forms.Application.UseWaitCursor = False
        System.Windows.Forms.Application.DoEvents()

        Dim _Form As JS_Form = Nothing
        Select Case _MenuRun.MenuID
        End Select

        System.Windows.Forms.Application.DoEvents()
        If _Form Is Nothing Then
            GoTo Line1
        End If

        With _Form
            .MenuRun = _MenuRun
            .MenuAllow = _MenuAllow
            .ShowDialog(AP_MainForm)
        End With
        JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

Line1:
        _Form = Nothing
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.UseWaitCursor = False

    End Sub


    Public Sub JS_MenuFR(ByVal _FR As JS_MenuRun)

        Dim _ContextMenu As New FA_ContextMenu()
        With _ContextMenu
            .MenuRun = _FR
            ' EntryID and MenuRun are set before MenuLoad, which runs before Show.
            .EntryID = _FR.EntryID
            .MenuLoad()
            .Show(_FR.Position)
        End With
    End Sub
End Module
