''' <summary>
''' Searches one column of an assigned JS_Grid, the column that was current when the form loaded,
''' and moves the grid's current cell to the next matching row. Each Enter key or Add click runs
''' Find, which resumes from _Row so that repeated searches step through the matches. Changing the
''' search text, or a search with no match, resets _Row to 0. Grid must be set before the form
''' loads.
''' </summary>
Public Class JS_frmGridFind
    Private _Row As Integer
    Private _Grid As JS_Grid
    Public Property Grid() As JS_Grid
        Get
            Return _Grid
        End Get
        Set(ByVal value As JS_Grid)
            _Grid = value
        End Set
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCol.Text = _Grid.Columns(_Grid.CurrentCell.ColumnIndex).HeaderText
        ' Find uses the Tag (the column Name) to get the column index.
        txtCol.Tag = _Grid.Columns(_Grid.CurrentCell.ColumnIndex).Name

        txtText.Focus()
        Me.Status = JS_eStatus.NoData
        JS_ActionBar1.AddEnable = True
    End Sub

    Private Sub txtText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtText.KeyDown
        If e.KeyCode = Keys.Enter Then
            Find()
            txtText.Focus()
        End If
    End Sub

    Private Sub txtText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
        ' Changing the search term means the next search starts again from the first row.
        _Row = 0
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Find()
    End Sub
    Private Sub Find()
        If txtText.Text = "" Then
            Return
        End If
        If _Grid.RowCount > 0 Then
            Dim col As Byte = Grid.Columns.Item(txtCol.Tag).Index

            ' If rows were removed since the last match, the search restarts at the top.
            If _Row > _Grid.RowCount - 1 Then _Row = 0
            For i As Integer = _Row To _Grid.RowCount - 1
                ' When both values are numeric, they are compared as Decimal, so "5" matches 5.00.
                If IsNumeric(txtText.Text) AndAlso IsNumeric(_Grid(CType(col, Integer), i).Value) Then
                    If CDec(_Grid(CType(col, Integer), i).Value) = CDec(txtText.Text) Then
                        _Grid.CurrentCell = _Grid(CType(col, Integer), i)
                        ' The next Find continues from the row after this match.
                        _Row = i + 1
                        Return
                    End If
                Else
                    ' Otherwise the match is a case-insensitive Like pattern, so "AB*" matches
                    ' "abcd".
                    If _Grid(CType(col, Integer), i).Value IsNot Nothing AndAlso _Grid(CType(col, Integer), i).Value.ToString.ToUpper Like txtText.Text.ToUpper Then
                        _Grid.CurrentCell = _Grid(CType(col, Integer), i)
                        _Row = i + 1
                        Return
                    End If
                End If
            Next
        End If
        ' The search does not wrap around within one call, but after a miss the next search starts
        ' from the first row.
        _Row = 0
        Funs.JS_fMsgBox("Không tìm thấy giá trị mà bạn cần tìm kiếm.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.Info, JS_Enum.JS_MsgButton.OKOnly)

    End Sub
End Class
