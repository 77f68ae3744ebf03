' Sets up the read-only list grid: switches off auto columns, row adding and deleting, turns on
' search and the advanced menu, then sets a default SQL filter picked by how the list was opened.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common

Partial Class FA_frmNewAsset
    Inherits Cyvotor.Libs.JS_Form

#Region " Windows Form Designer generated code "

#End Region
    Private Sub Grid()
        Dim Cols As JS_GridCol = New JS_GridCol(Me.MenuID, Me.dgvList)
        With Me.dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            Select Case _AP.OpenListID
                Case "01"
                    .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02"
                    ' Single quotes are doubled so the period ID stays inside its SQL string
                    ' literal.
                    .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else
                    .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(P.IsPT=0)"
            ' Above privilege level 1, users see only documents they created.
            If Me.iPri > 1 Then .SQLException += " AND (G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

End Class
