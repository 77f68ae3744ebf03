Namespace Cyvotor.ERP
''' <summary>
''' Stands for MenuERP.vb while the module menus it dispatches to (MenuCF ... MenuUT) are not yet in their parts'
''' builds: the same members, opening nothing. Deleted when MenuERP.vb joins the build.
''' </summary>
Public Module MenuERP
    Public Sub JS_MenuERP(ByVal _MenuID As String)
    End Sub
    Public Sub JS_MenuERP(ByVal _MenuID As String, ByVal _ModuleID As String)
    End Sub
    Public Sub JS_MenuERP(ByVal _MenuRun As Libs.JS_MenuRun)
    End Sub
    Public Sub JS_MenuFR(ByVal _FR As Libs.JS_MenuRun)
    End Sub
End Module
End Namespace
