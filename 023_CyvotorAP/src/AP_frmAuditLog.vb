Imports Cyvotor.Libs

''' <summary>
''' The audit log (UT_tblAuditLog) that Subs.JS_sAuditLog writes: who ran, added, edited, deleted or
''' printed what, from which workstation and when; filtered through the search bar and printed as
''' found.
''' </summary>
Public Class AP_frmAuditLog
    Private Sub Grid()
        Dim dgcMenu As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()

            .SQLSelect = "SELECT * FROM UT_tblAuditLog"
            .SQLOrder = "LogDate DESC"
        End With
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        dgvList.Find()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        dgvList.DataSource = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        JS_ActionBar1.Status = IIf(dgvList.RowCount > 0, 1, 0)
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim objMenu As New JS_MenuRun
        With objMenu
            .ReportID = MenuID
            .ModuleID = "AP"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(objMenu)
    End Sub
End Class
