' Sets up the read-only list grid and builds its SQL condition strings from the open-list mode,
' the current period and the user's privilege level.
Imports JS = Cyvotor.Libs

Partial Class FA_frmReturnAsset
    Inherits JS.JS_Form
#Region " Windows Form Designer generated code "

#End Region
    Private Sub Grid()
        Dim G As New JS.JS_GridCol(Me.MenuID, dgvList)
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
            ' "01" matches today's DocumentDate, "02" matches the current PeriodID with single
            ' quotes doubled, and any other value matches only an empty DocumentID.
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS.Funs.JS_fCDate(Today) & ")"
                Case "02" : .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(P.IsPT=1)"
            ' When iPri exceeds 1, the current user's CreatorID condition is ANDed onto the IsPT
            ' condition.
            If iPri > 1 Then .SQLException = .SQLException & " AND (G.CreatorID='" & Replace(JS.Common.JS_UserID, "'", "''") & "')"
        End With
    End Sub
End Class
