' Shows the quantities in a caller-supplied DataTable in a read-only grid, summed per item. On
' load, the grid is configured, then the rows in Data are grouped and bound, then the action bar
' gets its find status. Undo closes the form with a Cancel result. Data must be set before the
' form loads.
Imports Cyvotor.Libs

Public Class IV_frmIERequiredPMSMMS

    Public Property Data As DataTable

    Private Sub Grid()
        dgvDetail.Dock = DockStyle.Fill
        Dim gc As New JS_GridCol("IRPMMMS", dgvDetail)
        'Grid is Read Only
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .IsViewUM = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' Just View Grid

    End Sub

    Private Sub DataLoad()
        ' Rows that share item ID, name, color, size, unit and InvQtyBA become one row with
        ' InvQtyIS and InvQty summed. For example, InvQty 3 and 5 give 8. A DBNull in MItemSize or
        ' a quantity column makes Field throw.
        Dim _data = From row In Me.Data
                    Let MItemID = row.Field(Of String)("MItemID")
                    Let ItemName = row.Field(Of String)("ItemName")
                    Let MColorID = row.Field(Of String)("MColorID")
                    Let MItemSize = row.Field(Of Int32)("MItemSize")
                    Let InvUMID = row.Field(Of String)("InvUMID")
                    Let InvQtyIS = row.Field(Of Decimal)("InvQtyIS")
                    Let InvQtyBA = row.Field(Of Decimal)("InvQtyBA")
                    Let InvQty = row.Field(Of Decimal)("InvQty")
                    Group InvQtyIS, InvQty By MItemID, ItemName, MColorID, MItemSize, InvUMID, InvQtyBA
                    Into Grouped = Group
                    Select MItemID, ItemName, MColorID, MItemSize, InvUMID, InvQtyBA,
                        InvQtyIS = Grouped.Sum(Function(x) x.InvQtyIS),
                        InvQty = Grouped.Sum(Function(x) x.InvQty)

        ' ToList runs the query once. AutoGenerateColumns is False, so only columns defined on the
        ' grid are shown.
        dgvDetail.DataSource = _data.ToList
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' The grid is set up before binding, so its settings are in place when the data arrives.
        Grid()
        DataLoad()
        JS_ActionBar1.Status = JS_System.DataFind
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        Me.CloseButton = True
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
