Option Explicit On

''' <summary>
''' Shows a list the caller supplies in a grid, with a message box beside it. Loading the form binds
''' the stored Data to the grid; the binding raises DataSourceChanged, which passes the grid to
''' JS_sDictionary and then, for a DataTable, formats columns by type and hides RowID columns. Msg
''' writes straight into the text box, so it works any time after construction.
''' </summary>
Public Class JS_frmErrorList
    Private _Data As Object

    Public WriteOnly Property Data() As Object
        Set(ByVal value As Object)
            _Data = value
        End Set
    End Property

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Data must be set before Load; later assignments are never bound.
        dgvList.DataSource = _Data
        JS_ActionBar1.CloseEnable = True
        txtMsg.Focus()
    End Sub

    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        JS_sDictionary(dgvList)
        ' Format reads Columns late-bound, so it runs only for a DataTable.
        If TypeOf _Data Is DataTable Then Format()
    End Sub
    Private Sub Format()
        ' The grid column is found by the DataTable's column index, so this assumes the grid holds
        ' one column per table column in the same order.
        For I As Integer = 0 To _Data.Columns.Count - 1
            If _Data.Columns(I).DataType Is Type.GetType("System.Decimal") Then
                ' 1234.5 shows as 1,234.50 under an en-US culture.
                dgvList.Columns(I).DefaultCellStyle.Format = "N2"
                dgvList.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf _Data.Columns(I).DataType Is Type.GetType("System.Int32") Then
                ' Int32 values get group separators and no decimals, so 12345 shows as 12,345
                ' under an en-US culture.
                dgvList.Columns(I).DefaultCellStyle.Format = "N0"
                dgvList.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf _Data.Columns(I).DataType Is Type.GetType("System.DateTime") Then
                ' The short-date pattern shows only the date part of each value.
                dgvList.Columns(I).DefaultCellStyle.Format = "d"
                dgvList.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            ' Case-sensitive substring match, so "OrderRowID" is hidden too.
            If _Data.Columns(I).ColumnName.Contains("RowID") Then
                dgvList.Columns(I).Visible = False
            End If
        Next
    End Sub
    Public WriteOnly Property Msg() As String
        Set(ByVal value As String)
            txtMsg.Text = value
        End Set
    End Property
End Class
