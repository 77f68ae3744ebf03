Imports Cyvotor.Libs
''' <summary>
''' Totals of the finished products shown in IV_frmIERequiredPMSM, one line per product, colour and
''' size.
''' </summary>
Public Class IV_frmIERequiredPMSMFS
    ''' <summary>
    ''' Me_Load groups these rows directly, so this must be assigned before the form is shown. The
    ''' table needs FItemID, ItemName, FColorID and InvUMID as strings, FItemSize as Int32 and
    ''' InvQty as Decimal.
    ''' </summary>
    Public Property Data As DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _Col As New JS_GridCol("IRPMSMFS", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .CreatePanel()
        End With
        ' Rows that agree on item, name, colour, size and unit collapse into one line with their
        ' InvQty summed. For example, two rows of the same item in colour R, size 40, with
        ' quantities 3 and 5, give one line of 8.
        Dim _Sum = From row In Data
                   Group By FItemID = row.Field(Of String)("FItemID"), ItemName = row.Field(Of String)("ItemName"), FColorID = row.Field(Of String)("FColorID"),
                            FItemSize = row.Field(Of Int32)("FItemSize"), InvUMID = row.Field(Of String)("InvUMID")
                   Into InvQty = Sum(row.Field(Of Decimal)("InvQty"))
        ' ToList materialises the grouped lines, so the grid binds to a fixed list instead of
        ' re-running the query.
        dgvDetail.DataSource = _Sum.ToList
        JS_ActionBar1.Status = 1
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo is the only way out of this read-only view, and it closes with Cancel.
        CloseButton = True
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
