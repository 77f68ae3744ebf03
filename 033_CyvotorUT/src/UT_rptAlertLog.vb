Imports Cyvotor.Libs
Imports Cyvotor.FR

''' <summary>
''' Alerts raised to users (UT_tblAlertLog) over a date range, on the pattern of UT_rptAuditLog:
''' UT_rptAlertLog fills [z{OutputName}_UT_tmpAlertLog], which the report then reads.
''' </summary>
Public Class UT_rptAlertLog

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        AP_UserList1.Data("(IsGroup=0)")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "UT"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .CreatorID = AP_UserList1.Text
            .CanPrt = CanPrt
            .OptionText = AP_UserList1.TextSelected
            ' Must match the @OutputName passed in RunSP.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_UT_tmpAlertLog]"
        End With
        If RunSP(_FR) Then
            MenuFR.JS_MenuFR(_FR)
        End If
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Name As String() = {"@Date1", "@Date2", "@UserID", "@OutputName"}
        Dim _Value As Object() = {_FR.Date1, _FR.Date2, _FR.CreatorID, Common.JS_OutputName}
        Return Data.JS_fExecuteNonQuery("UT_rptAlertLog", _Name, _Value, True)
    End Function

End Class
