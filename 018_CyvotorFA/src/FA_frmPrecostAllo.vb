Imports Cyvotor.Libs

' Prepaid cost allocation (FR): the allocation lines that FA_frmPrecostAllo_Calc wrote, listed through
' FA_spPrecostAllo_Find on the pattern of FA_frmPrecostList.
Public Class FA_frmPrecostAllo

    ''' <summary>
    ''' Builds the columns for MenuID and configures dgvList as a read-only list with the search,
    ''' summary and advanced-menu bars. CreatePanel runs after these flags are set.
    ''' </summary>
    Private Sub Grid()
        Dim cls As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            ' SQLNoRow limits the list to the current period from JS_APSetup. Single quotes in the
            ' period are doubled so the value stays inside the SQL string literal.
            .SQLNoRow = "(F.PeriodID='" & Replace(New JS_APSetup().PeriodID, "'", "''") & "')"
            .SQLException = ""
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Grid runs before Find, so the columns and filter exist when the first search fills the
        ' list.
        Grid()
        dgvList.Find()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        ' A JS_Session row for BranchID is saved under the form's RowID first. If Save12 fails,
        ' nothing is loaded.
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        dgvList.DataSource = JS_fReturnDataTable("FA_spPrecostAllo_Find", {"@SessionID", "@Where", "@OutputName"}, {RowID, dgvList.SQLWhere, JS_OutputName}, True)
        ' Status becomes 1 when rows came back and 0 when the list is empty.
        Status = IIf(dgvList.RowCount > 0, 1, 0)
    End Sub
End Class
