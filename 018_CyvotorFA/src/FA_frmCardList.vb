Imports Cyvotor.Libs
Imports Cyvotor.ALL

' Card list (FM): the asset cards the vouchers created, read through FA_spCardList_Find as
' FA_frmAssetTransferFM reads them; a right click on an asset opens its drill-down menu.
Public Class FA_frmCardList

    Private Sub Grid()
        ' The column layout for this grid is keyed by MenuID.
        Dim cls As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            .SQLException = ""
        End With
    End Sub

    ''' <summary>
    ''' Grid runs before the first Find so that the columns and panel exist when the data arrives.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Grid()
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        dgvList.DataSource = JS_fReturnDataTable("FA_spCardList_Find", {"@SessionID", "@Where", "@OutputName"}, {RowID, dgvList.SQLWhere, JS_OutputName}, True)
        ' Status becomes 1 when at least one card is found and 0 when the result is empty.
        Status = IIf(dgvList.RowCount > 0, 1, 0)
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Header cells report index -1, so only a right click on a real card cell opens the menu.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.Button <> MouseButtons.Right Then Exit Sub
        Dim MI As New JS_MenuRun
        With MI
            .ModuleID = "FA"
            .MenuID = MenuID
            ' A null AssetID is passed on as an empty string.
            .EntryID = JS_fIsNull(dgvList.Item("AssetID", e.RowIndex).Value, "")
            .CanPrt = CanPrt
            .Position = MousePosition
        End With
        MenuAll.JS_MenuFR(MI)
    End Sub
End Class
