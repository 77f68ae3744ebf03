' Opens the screen for a menu item, but only when the user is allowed to use it. JS_MenuCF builds
' a JS_MenuAllow from the menu ID and, if Allow is true, maps the ID to a new list or setup form
' through a Select Case. An unknown ID creates no form. A created form gets the MenuRun and
' MenuAllow objects. It is shown as a document docked in the main dock panel only if JS_FormLoaded
' reports it is not already loaded, and then a "Run" audit entry is written. The wait cursor is
' cleared both before and after the work.
Imports Cyvotor.Libs
Imports Cyvotor.Dock

Public Module MenuCF

    ''' <summary>
    ''' Takes the menu request whose MenuID picks both the permission check and the form to open;
    ''' nothing is returned to the caller.
    ''' </summary>
    Public Sub JS_MenuCF(ByVal _MenuRun As JS_MenuRun)

        ' DoEvents processes pending window messages so the cursor change takes effect before the
        ' permission lookup and form construction.
        Application.UseWaitCursor = False : Application.DoEvents()

        Dim mForm As JS_Form = Nothing
        ' The permission object comes from the same MenuID and is later handed to the form, so the
        ' form sees the rights that let it open.
        Dim _MenuAllow As New JS_MenuAllow(_MenuRun.MenuID)
        If _MenuAllow.Allow Then

            '＊＊＊後續存取沒有去Cache refresh get DB._Actions資料，故若有增加新功能也修改一筆(須存取權限時）
            '須存取權限時才需增加一筆於DB._Actions.MenuID(+Text)
            '沒有DB._Actions.MenuID不會有權限存取
            Select Case _MenuRun.MenuID
                ' An ID with no matching Case leaves mForm as Nothing, so an allowed but unmapped
                ' menu item silently opens nothing.
                Case "CFA" : mForm = New CF_frmAccountList
                Case "CFJ" : mForm = New CF_frmJobList
                Case "CFC" : mForm = New CF_frmCostList

                Case "CFA1" : mForm = New CF_frmACode1List
                Case "CFA2" : mForm = New CF_frmACode2List
                Case "CFA3" : mForm = New CF_frmACode3List
                Case "CFA4" : mForm = New CF_frmACode4List
                Case "CFA5" : mForm = New CF_frmACode5List

                Case "CFF" : mForm = New CF_frmForgList
                Case "CFN" : mForm = New CF_frmNationList
                Case "CFO" : mForm = New CF_frmObjectList
                Case "CFPT" : mForm = New CF_frmPaymentList
                Case "CFPR" : mForm = New CF_frmPRTypeList
                Case "CFTP" : mForm = New CF_frmTransporterList
                Case "CFCB" : mForm = New CF_frmComboList
                Case "CFPK" : mForm = New CF_frmPackList

                Case "CPB" : mForm = New CF_frmItemBinList
                Case "CPG" : mForm = New CF_frmItemBagList
                Case "CPP" : mForm = New CF_frmItemPalletList

                Case "CFS" : mForm = New CF_frmStoreList
                Case "CFCT" : mForm = New CF_frmItemCateList
                Case "CFMD" : mForm = New CF_frmItemMadeInList
                Case "CFMN" : mForm = New CF_frmItemManuList
                Case "CFBR" : mForm = New CF_frmItemBrandList
                Case "CFSR" : mForm = New CF_frmItemSeriesList
                Case "CFCL" : mForm = New CF_frmItemColorList
                Case "CFL" : mForm = New CF_frmLocationList
                Case "CFIG" : mForm = New CF_frmItemGrpList
                Case "CFI" : mForm = New CF_frmItemList
                Case "CFPRO" : mForm = New CF_frmItemProList
                Case "CFABC" : mForm = New CF_frmItemAbcList
                Case "CPF" : mForm = New CF_frmFactoryList

                Case "CPM" : mForm = New CF_frmMachineList
                Case "CPS" : mForm = New CF_frmStageList

                Case "CFB" : mForm = New CF_frmBankList
                Case "CFQ" : mForm = New CF_frmDistrictList
                Case "CFP" : mForm = New CF_frmProvinceList
                Case "CFU" : mForm = New CF_frmUMList
                Case "CIF" : mForm = New CF_frmItemFactor

                Case "CFZ" : mForm = New CF_frmZoneList
                Case "CFV" : mForm = New CF_frmVATList

                ' HC forms go through the same permission, docking and audit path as the CF forms.
                Case "HCE" : mForm = New HC_frmEthnicList
                Case "HCJ" : mForm = New HC_frmJobTitleList
                Case "HCH" : mForm = New HC_frmHospitalList
                Case "HCM" : mForm = New HC_frmMaritalList
                Case "HCR" : mForm = New HC_frmReligionList
                Case "HCA" : mForm = New HC_frmAllowanceTypeList
                Case "HCMC" : mForm = New HC_frmMachineList
                Case "HCF" : mForm = New HC_frmShiftList
                Case "HCX" : mForm = New HC_frmExceptionList
                Case "HCD" : mForm = New HC_frmDegreeList
                Case "HCP" : mForm = New HC_frmPregnantList
                Case "HCS" : mForm = New HC_frmSalaryList

                Case "CZA" : mForm = New CF_frmUserAllow1

                Case "CS" : mForm = New CF_frmSetup

            End Select
            Application.DoEvents()

            ' This guard covers both an unmapped ID and the not-allowed branch, because mForm
            ' starts as Nothing.
            If mForm IsNot Nothing Then

                Dim _JS_Form As JS_Form
                _JS_Form = CType(mForm, JS_Form)
                With _JS_Form
                    ' Both objects are assigned before Show, so they are already set when the form
                    ' loads.
                    .MenuRun = _MenuRun
                    .MenuAllow = _MenuAllow
                End With
                _JS_Form = Nothing

                ' If the form counts as loaded, the new instance is never shown and no audit entry
                ' is written. Opening "CFA" a second time therefore only builds a throwaway form.
                If JS_FormLoaded(mForm) = False Then

                    With mForm
                        ' MdiParent and DockPanel are set before Show so the form opens inside the
                        ' main window's dock panel.
                        .MdiParent = AP_MainForm
                        .DockPanel = AP_DockPanel

                        'Note From（JS_FromBase.VB初次執行refresh時置換為Docks.Document，但預設值還是要設定，否則手動允許後則用DESTICON位置)
                        'Initializing a content by setting its DockState property will only show it once the containing form is shown or the DockPanel.Show() is called.
                        .DockAreas = DockAreas.Document

                        .Show()

                    End With

                    ' The audit entry records the MenuID with action "Run", and only when a new
                    ' form was actually shown.
                    JS_sAuditLog(_MenuRun.MenuID, "Run", "", 0)

                End If

            End If

        End If

        mForm = Nothing

        ' Runs on every path, including when permission is denied, so the cursor reset below
        ' always happens.
        Application.DoEvents()

        'Consider others: ex HC, This command line is Necessary！！！
        Application.UseWaitCursor = False

    End Sub

End Module
