Imports Cyvotor.Libs
Partial Public Class CF_frmItemGrpList
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Sets up dgvList as a searchable list of item groups that can only be viewed, loaded from
    ''' CF_tblItemGrpList and sorted by group code.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol(Me.MenuID, Me.dgvList)

        With dgvList
            ' Only columns defined for the grid are shown, so SELECT * does not add one column per
            ' field of the table.
            .AutoGenerateColumns = False
            ' Rows cannot be added, deleted or edited in this grid.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' The query has no ORDER BY, so the sort order comes only from SQLOrder.
            .SQLSelect = "SELECT * FROM CF_tblItemGrpList"
            ' The list is sorted by ItemGrpID, so changing this changes the row order of the list.
            .SQLOrder = "ItemGrpID"
        End With
    End Sub
End Class
