' Sets up the read-only dgvList grid and its SQLNoRow filter, chosen by color-SO mode or by
' OpenListID, and adds a creator filter when iPri exceeds 1.
Imports Cyvotor.Libs

Partial Public Class SI_frmSellingOrder
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Grid()
        Dim g0 As New JS_GridCol(MenuID, dgvList)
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

            If _SI.IsColorSO Then
                .SQLNoRow = "(S.iSODue<9)"
            Else
                Select Case _AP.OpenListID
                    Case "01"
                        .SQLNoRow = "(S.DocumentDate=" & JS_fCDate(Today) & ")"
                    Case "02"
                        ' Single quotes are doubled so the period ID stays one SQL string literal.
                        .SQLNoRow = "(S.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "') AND (S.iSODue<9)"
                    Case Else
                        .SQLNoRow = "(S.DocumentID='')"
                End Select
            End If
            .SQLException = ""
            ' An iPri of 2 limits rows to those whose CreatorID is the current user, while 1 or
            ' less leaves SQLException empty.
            If iPri > 1 Then .SQLException = " (S.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub
End Class
