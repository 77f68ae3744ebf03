Imports Cyvotor.Libs
Namespace Cyvotor.ERP
''' <summary>
''' Common.AP_Application: 0 ERP, 1 HRM, 2 SME (the default).
''' </summary>
Public Enum ERP_Application As Byte
    JS_ERP = 0
    JS_HRM = 1
    JS_SME = 2
End Enum
Module App
    Public _IsChangePass As Boolean = False
    Public _IsWaiting As Boolean = False
    ''' <summary>
    ''' Application 1 takes its period from the HR setup. Every other value uses the AP setup and
    ''' also runs WelvotroCache.
    ''' </summary>
    Public Sub DefaultLoad()
        If Common.AP_Application = 1 Then
            Dim oSt As New Libs.JS_HRSetup
            Common.JS_PeriodID = oSt.PeriodID
        Else
            Dim oSt As New Libs.JS_APSetup
            Common.JS_PeriodID = oSt.PeriodID
            DataLoad.WelvotroCache("")
        End If
        Libs.Data.JS_fTempTableClear("%")
        ' Created after JS_PeriodID has been set for either branch.
        Common.AP_DateLocked = New JS_DateLocked
    End Sub
    ''' <summary>
    ''' The delete runs before the insert, so History holds only the latest session row.
    ''' </summary>
    Public Sub SaveHistory(ByVal _ModuleID As String)
        Dim sSQL As String
        sSQL = "DELETE FROM History"
        Libs.SQLCE.JS_sCEExeQuery(sSQL)
        sSQL = "INSERT INTO History(UserID, BranchID, LangID, ModuleID, iApp) VALUES(@UserID, @BranchID, @LangID, @ModuleID, @iApp)"
        Dim _Params() As String = {"@UserID", "@BranchID", "@LangID", "@ModuleID", "@iApp"}
        Dim _Values() As Object = {Common.JS_UserID, Common.JS_BranchID, Common.JS_Lang, _ModuleID, Common.AP_Application}
        Libs.SQLCE.JS_sCEExeQuery(sSQL, _Params, _Values)
    End Sub
End Module
End Namespace
