' Shows a read-only summary of the DataTable assigned to Data, totalling its four inventory
' quantities for each distinct item, color, size and unit. On load, the grid is configured first,
' then the grouped rows are bound, then the action bar status is set to 1. Undo ends the form with
' a Cancel result.
Imports Cyvotor.Libs

Public Class IV_frmIERequiredPMRMS
    ''' <summary>
    ''' DataLoad reads this during Load, so it has to be assigned before the form is shown.
    ''' </summary>
    Public Property Data As DataTable

    Private Sub Grid()
        dgvDetail.Dock = DockStyle.Fill
        Dim csm As New JS_GridCol("IRPMRMS", dgvDetail)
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
    End Sub

    Private Sub DataLoad()
        ' Rows that share all five key fields collapse into one row. For example, two rows for the
        ' same item with InvQty 3 and 5 give one row with InvQty 8.
        Dim GrpDataView = From row As DataRow In Data _
                            Let MItemID = row.Field(Of String)("MItemID"), _
                                ItemName = row.Field(Of String)("ItemName"), _
                                MColorID = row.Field(Of String)("MColorID"), _
                                MItemSize = row.Field(Of Integer)("MItemSize"), _
                                InvUMID = row.Field(Of String)("InvUMID"), _
                                InvQtyME = row.Field(Of Decimal)("InvQtyME"), _
                                InvQtyPF = row.Field(Of Decimal)("InvQtyPF"), _
                                InvQtyBA = row.Field(Of Decimal)("InvQtyBA"), _
                                InvQty = row.Field(Of Decimal)("InvQty") _
                            Group InvQtyME, InvQtyPF, InvQtyBA, InvQty By _
                            MItemID, ItemName, MColorID, MItemSize, InvUMID _
                            Into Grouped = Group _
                            Select MItemID, ItemName, MColorID, MItemSize, InvUMID, _
                            InvQtyME = Grouped.Sum(Function(x) x.InvQtyME), _
                            InvQtyPF = Grouped.Sum(Function(x) x.InvQtyPF), _
                            InvQtyBA = Grouped.Sum(Function(x) x.InvQtyBA), _
                            InvQty = Grouped.Sum(Function(x) x.InvQty)
        ' ToList runs the query once, so changes made to Data afterwards do not appear in the
        ' grid.
        dgvDetail.DataSource = GrpDataView.ToList
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grid runs before DataLoad, so settings such as AutoGenerateColumns False are in place
        ' before the data is bound.
        Grid()
        DataLoad()
        JS_ActionBar1.Status = 1 'nhap moi
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick 'dong form
        Me.CloseButton = True
        ' When the form is shown modally, setting DialogResult closes it and returns Cancel to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
