''' <summary>
''' On load it primes the pickers and limits accounts to IDs starting with 21; on print it packs
''' period, dates, branch, asset and option text into one menu-run object, saves the branch and
''' account picks under its session, and opens the report only if RunSPFAD succeeds.
''' </summary>
Public Class FA_rptCardDetail

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_Period1.Data("")
        FA_AssetList1.Data("")
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(AccountID LIKE '21%')"
        Status = 1

        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Exits before anything is built or saved when the period check fails.
        If Not AP_Period1.BefGet Then Exit Sub

        '----> Run context Menu
        Dim MenuCon As New Cyvotor.Libs.JS_MenuRun

        With MenuCon
            .ReportID = MenuID
            .ModuleID = "FA"
            .SessionID = RowID

            .PeriodID1 = AP_Period1.PeriodID1
            .PeriodID2 = AP_Period1.PeriodID2

            .Date1 = AP_Period1.Date1
            .Date2 = AP_Period1.Date2

            .BranchID = AP_BranchSelect1.Text
            .ItemID = FA_AssetList1.Text

            .iData = CByte(JS_iData1.Value)

            ' Picker texts are joined without separators.
            .OptionText = AP_BranchSelect1.TextSelected _
                          & CF_AccountSelect1.TextSelected _
                          & FA_AssetList1.TextSelected

            .CanPrt = CanPrt
        End With


        'Save option

        If Not AP_BranchSelect1.Save(MenuCon.SessionID) Then Exit Sub
        ' A failed save stops printing before the report step.
        If Not CF_AccountSelect1.Save(MenuCon.SessionID) Then Exit Sub

        Dim M As New FA_ContextMenu

        If M.RunSPFAD(MenuCon) Then
            '----> Run report
            FR.MenuFR.JS_MenuFR(MenuCon)
        End If
    End Sub
End Class
