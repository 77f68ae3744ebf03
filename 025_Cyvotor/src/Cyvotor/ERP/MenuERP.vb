' Finds which module owns a menu entry and hands the entry to that module's menu handler. The
' three JS_MenuERP overloads form a chain. A menu ID is looked up in AP_tblMenuList to find its
' module ID, both values are packed into a JS_MenuRun, and that object is dispatched on its
' ModuleID. JS_MenuFR sends the same kind of object to a separate JS_MenuFR entry in each module,
' but covers fewer modules.
Imports Cyvotor.Libs
Imports Cyvotor.FM
Namespace Cyvotor.ERP
Public Module MenuERP
    ''' <summary>
    ''' Use this entry point when only a menu ID is known, because the module ID is read from the
    ''' database before dispatch.
    ''' </summary>
    Public Sub JS_MenuERP(ByVal _MenuID As String)
        Dim sSQL As String = "SELECT ModuleID, MenuID FROM AP_tblMenuList WHERE (MenuID=@MenuID)"
        Dim dt As New DataTable
        Dim _Params() As String = {"@MenuID"}
        Dim _Values() As Object = {_MenuID}
        dt = Libs.Data.JS_fReturnDataTable(sSQL, _Params, _Values, False)
        Dim _ModuleID As String
        ' Only the first matching row is used. With no row the module ID becomes the empty string,
        ' which matches no Case in the dispatcher, so the call ends without running anything.
        If dt.Rows.Count > 0 Then _ModuleID = dt.Rows(0)(0) Else _ModuleID = ""
        JS_MenuERP(_MenuID, _ModuleID)
    End Sub
    ''' <summary>
    ''' Callers that already know the module enter here and skip the table lookup.
    ''' </summary>
    Public Sub JS_MenuERP(ByVal _MenuID As String, ByVal _ModuleID As String)
        Dim oForm As New Libs.JS_MenuRun
        oForm.MenuID() = _MenuID
        oForm.ModuleID() = _ModuleID
        JS_MenuERP(oForm)
    End Sub
    ''' <summary>
    ''' A module code that is not listed falls through the Select and nothing happens. "AP" and "AD"
    ''' share one handler, while "SYS" goes to a separate entry in the same AP menu module.
    ''' </summary>
    Public Sub JS_MenuERP(ByVal _MenuRun As Libs.JS_MenuRun)
        Select Case _MenuRun.ModuleID
            Case "SYS"
                AP.MenuAP.JS_MenuSYS(_MenuRun)
            Case "AP", "AD"
                AP.MenuAP.JS_MenuAP(_MenuRun)
            Case "CF"
                CF.MenuCF.JS_MenuCF(_MenuRun)
            Case "HR"
                HR.MenuHR.JS_MenuHR(_MenuRun)
            Case "HT"
                HT.MenuHT.JS_MenuHT(_MenuRun)
            Case "HP"
                HP.MenuHP.JS_MenuHP(_MenuRun)
            Case "HI"
                HI.MenuHI.JS_MenuHI(_MenuRun)
            Case "BS"
                BS.MenuBS.JS_MenuBS(_MenuRun)
            Case "SC"
                SC.MenuSC.JS_MenuSC(_MenuRun)
            Case "QC"
                QC.MenuQC.JS_MenuQC(_MenuRun)
            Case "CB"
                CB.MenuCB.JS_MenuCB(_MenuRun)
            Case "GJ"
                GJ.MenuGJ.JS_MenuGJ(_MenuRun)
            Case "IV"
                IV.MenuIV.JS_MenuIV(_MenuRun)
            Case "PI"
                PI.MenuPI.JS_MenuPI(_MenuRun)
            Case "SI"
                SI.MenuSI.JS_MenuSI(_MenuRun)
            Case "RM"
                RM.MenuRM.JS_MenuRM(_MenuRun)
            Case "DM"
                DM.MenuDM.JS_MenuDM(_MenuRun)
            Case "FA"
                FA.MenuFA.JS_MenuFA(_MenuRun)
            Case "FM"
                FM.MenuFM.JS_MenuFM(_MenuRun)
            Case "PM"
                PM.MenuPM.JS_MenuPM(_MenuRun)
            Case "OM"
                OM.MenuOM.JS_MenuOM(_MenuRun)
            Case "MZ"
                MZ.MenuMZ.JS_MenuMZ(_MenuRun)
            Case "TX"
                TX.MenuTX.JS_MenuTX(_MenuRun)
            Case "UT"
                UT.MenuUT.JS_MenuUT(_MenuRun)
        End Select
    End Sub

    ''' <summary>
    ''' SYS, AP, AD, CF, HR, HI, SC and QC have no case here, so a JS_MenuRun for any of those
    ''' modules does nothing.
    ''' </summary>
    Public Sub JS_MenuFR(ByVal _FR As Libs.JS_MenuRun)
        Select Case _FR.ModuleID
            Case "HT"
                HT.MenuHT.JS_MenuFR(_FR)
            Case "HP"
                HP.MenuHP.JS_MenuFR(_FR)
            Case "BS"
                BS.MenuBS.JS_MenuFR(_FR)
            Case "DM"
                DM.MenuDM.JS_MenuFR(_FR)
            Case "CB"
                CB.MenuCB.JS_MenuFR(_FR)
            Case "FA"
                FA.MenuFA.JS_MenuFR(_FR)
            Case "FM"
                FM.MenuFM.JS_MenuFR(_FR)
            Case "GJ"
                GJ.MenuGJ.JS_MenuFR(_FR)
            Case "IV"
                IV.MenuIV.JS_MenuFR(_FR)
            Case "PI"
                PI.MenuPI.JS_MenuFR(_FR)
            Case "SI"
                SI.MenuSI.JS_MenuFR(_FR)
            Case "RM"
                RM.MenuRM.JS_MenuFR(_FR)
            Case "PM"
                PM.MenuPM.JS_MenuFR(_FR)
            Case "MZ"
                MZ.MenuMZ.JS_MenuFR(_FR)
            Case "OM"
                OM.MenuOM.JS_MenuFR(_FR)
            Case "TX"
                TX.MenuTX.JS_MenuFR(_FR)
            Case "UT"
                UT.MenuUT.JS_MenuFR(_FR)
        End Select

    End Sub

End Module
End Namespace
