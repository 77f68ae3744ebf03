' Sets up the receipt voucher list grid as a read-only view with search and summary bars, and
' builds its SQL filters from setup and user rights.
Imports Cyvotor.Libs

Partial Public Class CB_frmReceiptVoucher
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Grid()
        Dim grd As JS_GridCol = New JS_GridCol("RV", dgvList)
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
            ' OpenListID picks the starting filter: "01" limits rows to today's document date,
            ' "02" to the setup period.
            Select Case _apSetup.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")" 'ngay
                Case "02" : .SQLNoRow = "(G.PeriodID='" & CStr(_apSetup.PeriodID).Replace("'", "''") & "')" 'ky
                Case Else : .SQLNoRow = "(G.DocumentID='')" ' Khong dong nao
            End Select
            ' Single quotes are doubled so each ID stays a valid SQL literal.
            .SQLException = "(G.TransID='" & CStr(MenuID).Replace("'", "''") & "')"
            ' Users with a privilege level above 1 see only the entries they created.
            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & CStr(JS_UserID).Replace("'", "''") & "')"
            If TransID = "RV" Then .Columns("BankVoucher").Visible = False
        End With
    End Sub

End Class
