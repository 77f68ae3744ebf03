Imports Cyvotor.Libs

''' <summary>
''' The gate checks of goods leaving (SC_frmExportInspected) over the period, for the branches
''' picked: the branches are saved under the form's RowID, the report procedure of this screen fills
''' [z{OutputName}_SC_tmpInspectedLogE] and the report reads it. SC_rptInspectedLogI is this screen
''' for goods coming in.
''' </summary>
Public Class SC_rptInspectedLogE
    Protected ReportSP As String = "SC_rptInspectedLogE"

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AP_PeriodDate1.Data("")
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "SC" : .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1 : .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1 : .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .OptionText = AP_BranchSelect1.TextSelected
            .CanPrt = CanPrt
            ' The table the procedure fills: SC_rptInspectedLogE fills ..._SC_tmpInspectedLogE.
            .SQL = "SELECT * FROM [z" & Common.JS_OutputName & "_SC_tmp" & ReportSP.Substring(6) & "]"
        End With
        If Not AP_BranchSelect1.Save(_FR.SessionID) Then Exit Sub
        If RunSP(_FR) Then FR.MenuFR.JS_MenuFR(_FR)
    End Sub
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        Dim _Name As String() = {"@SessionID", "@Date1", "@Date2", "@OutputName"}
        Dim _Value As Object() = {_FR.SessionID, _FR.Date1, _FR.Date2, Common.JS_OutputName}
        Return Data.JS_fExecuteNonQuery(ReportSP, _Name, _Value, True)
    End Function
End Class
