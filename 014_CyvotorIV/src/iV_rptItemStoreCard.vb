' Collects options for an item store card report and launches it. On print, the options go into a
' JS_MenuRun, each selection control saves its choices under the form's RowID, and the report
' opens only after every save and RunIVC succeed.
Imports Cyvotor.Libs

Public Class IV_rptItemStoreCard
    Inherits Cyvotor.Libs.JS_Form

#Region "VAR"
    Dim _AP As New JS_APSetup
#End Region

#Region "EVENT"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '___1. Cac control phu thuoc SESSION___
        Me.AP_PeriodDate1.Data("")
        Me.CF_ItemList1.Data(0)
        Me.CF_AccountSelect1.CFID = "AccountID"
        ' Only accounts with IsInv=1 are offered.
        Me.CF_AccountSelect1.SQLFillter = "(IsInv=1)"

        Me.Status = 1

        '___2. Cac control doc lap___
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_Option31.Value = 3
        'Xóa in 1 DVT, 2DVT
        Me.optQty.Visible = _AP.IsVolQty
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        'B1. Set tham bien de goi report Story procedure
        Dim pMath As New JS_MenuRun

        With pMath
            .iOption = Me.optQty.Value
            ' The report ID joins MenuID, a dot, then the two option values. With JS_Option31 at 3
            ' and optQty at 1, this gives MenuID & ".31".
            .ReportID = MenuID & "." & Me.JS_Option31.Value.ToString & pMath.iOption.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = Me.AP_PeriodDate1.PeriodID1
            .PeriodID2 = Me.AP_PeriodDate1.PeriodID2
            .Date1 = Me.AP_PeriodDate1.Date1
            .Date2 = Me.AP_PeriodDate1.Date2
            .BranchID = Me.AP_BranchSelect1.Text
            .ItemID = Me.CF_ItemList1.Text
            .iData = CByte(Me.JS_iData1.Value)
            .Year1 = Me.JS_Option31.Value
            .OptionText = Me.AP_BranchSelect1.TextSelected
            .CanPrt = Me.CanPrt
        End With
        'B2. Save
        If Not Me.AP_BranchSelect1.Save(pMath.SessionID) Then
            Exit Sub
        End If
        If Not Me.CF_AccountSelect1.Save(pMath.SessionID) Then
            Exit Sub
        End If
        If Not Me.CF_StoreSelect1.Save(pMath.SessionID) Then
            Exit Sub
        End If
        If Not Me.CF_ItemGrpSelect1.SaveN(pMath.SessionID) Then
            Exit Sub
        End If

        'B3. Cap nhat bang tam
        Dim pIV As New IV_ContextMenu
        ' The report opens only when RunIVC returns True.
        If pIV.RunIVC(pMath) Then
            Cyvotor.FR.MenuFR.JS_MenuFR(pMath)
        End If
    End Sub
#End Region

End Class
