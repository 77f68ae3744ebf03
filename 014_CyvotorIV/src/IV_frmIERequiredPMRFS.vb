''' <summary>
''' Shows a read-only grid of the rows supplied in Data, totalled per item, colour, size and unit.
''' On load the grid is set up first, then the grouped totals are bound, then the action bar status
''' is set. Data must be assigned before the form loads. Undo ends the dialog with Cancel.
''' </summary>
Public Class IV_frmIERequiredPMRFS

    Inherits Cyvotor.Libs.JS_Form
    Private Sub Grid()
        Me.dgvDetail.Dock = DockStyle.Fill
        Dim jcolRinv As New Cyvotor.Libs.JS_GridCol("IRPMRFS", Me.dgvDetail)
        With Me.dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .IsViewUM = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub
    Public Property Data As DataTable
    Private Sub DataLoad()
        ' Rows sharing all five key columns collapse into one, and their four quantities are
        ' summed. For example, two rows for the same item, colour, size and unit with InvQty 3 and
        ' 5 give one row with InvQty 8.
        Dim qr = From row In Data
         Let FItemID = row.Field(Of String)("FItemID"), ItemName = row.Field(Of String)("ItemName"), FColorID = row.Field(Of String)("FColorID"), FItemSize = row.Field(Of Int32)("FItemSize"), InvUMID = row.Field(Of String)("InvUMID"), InvQtyPM = row.Field(Of Decimal)("InvQtyPM"), InvQtyPF = row.Field(Of Decimal)("InvQtyPF"), InvQtyRM = row.Field(Of Decimal)("InvQtyRM"), InvQty = row.Field(Of Decimal)("InvQty")
         Group InvQtyPM, InvQtyPF, InvQtyRM, InvQty By FItemID, ItemName, FColorID, FItemSize, InvUMID Into Grouped = Group
         Select FItemID, ItemName, FColorID, FItemSize, InvUMID, InvQtyPM = Grouped.Sum(Function(x) x.InvQtyPM), InvQtyPF = Grouped.Sum(Function(x) x.InvQtyPF), InvQtyRM = Grouped.Sum(Function(x) x.InvQtyRM), InvQty = Grouped.Sum(Function(x) x.InvQty)
        dgvDetail.DataSource = qr.ToList
    End Sub
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Grid()
        Me.DataLoad()
        Me.JS_ActionBar1.Status = 1
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        Me.CloseButton = True
        ' When the form is shown modally, setting DialogResult closes it and returns Cancel to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
