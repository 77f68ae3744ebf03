' Sets up the inventory form's list grid as read-only with no added or deleted rows, then builds
' the SQL condition strings that filter its rows by open-list option, transaction and, at higher
' privilege values, creator.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.SQL
Imports Cyvotor.Libs.Excel2007
Imports DevComponents.DotNetBar
Imports Cyvotor.FR.Report
Partial Public Class IV_frmIEInventory
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Grid()
        Dim dgvID As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' OpenListID "01" filters on today's document date and "02" on the current period; any
            ' other value uses the DocumentID condition.
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02"
                    .SQLNoRow = "(G.PeriodID='" & _AP.PeriodID & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(G.TransID='" & TransID & "')"
            ' When iPri is 2 or more, the creator condition is appended, so rows are limited to
            ' the current user's entries.
            If iPri > 1 Then .SQLException += " AND (G.CreatorID='" & JS_UserID & "')"
        End With
    End Sub

End Class
