Imports Cyvotor.Libs

''' <summary>
''' The debt documents (DM_tblDebtList): found through the list's search bar, each opening its source
''' document on double-click, printed as listed.
''' </summary>
Public Class DM_frmDebtList
    Private _dt As New DataTable

    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            ' The summary bar is on here, unlike the debt limit list.
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            .SQLSelect = "SELECT * FROM DM_tblDebtList"
            .SQLOrder = "DebtID"
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        ' Loads the list through FindClick; Status and PrintEnable then allow printing.
        dgvList.Find()
        Status = 1
        JS_ActionBar1.PrintEnable = True
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dt
    End Sub

    Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
        ' A header click has RowIndex -1 and opens nothing.
        If e.RowIndex < 0 Then Exit Sub
        Dim _FR As New JS_MenuRun
        With _FR
            ' MRowID of the clicked row serves as both EntryID and RowID, so JS_TransOpen opens
            ' the source document for that row.
            .IsThrilldown = True
            .EntryID = dgvList("MRowID", e.RowIndex).Value
            .RowID = dgvList("MRowID", e.RowIndex).Value
        End With
        ALL.MenuAll.JS_TransOpen(_FR)
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _FR As New JS_MenuRun
        With _FR
            .ReportID = MenuID
            .ModuleID = "DM"
            ' Printing uses the grid's current SQLResult, so the report holds the rows the search
            ' returns.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(_FR)
    End Sub
End Class
