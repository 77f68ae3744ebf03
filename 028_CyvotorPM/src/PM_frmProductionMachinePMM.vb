''' <summary>
''' Totals of the materials of the order lines picked for the machine schedule, by material: quantity
''' needed, issued and in stock.
''' </summary>
Public Class PM_frmProductionMachinePMM
    Inherits PM_frmProductionMachinePMF

    Public Sub New()
        MyBase.New()
        Text = "Xem tổng số lượng Nguyên liệu"
    End Sub

    ''' <summary>
    ''' This column layout key replaces the finished-goods one.
    ''' </summary>
    Protected Overrides Function GridID() As String
        Return "MPS3S"
    End Function

    ''' <summary>
    ''' InvQtyBA is part of the grouping key and shown once, while InvQtyIS and InvQty are summed.
    ''' Rows of one material whose InvQtyBA values differ therefore stay on separate lines.
    ''' </summary>
    Protected Overrides Function Totals() As Object
        Return (From row In Data
                Let MItemID = row.Field(Of String)("MItemID"), ItemName = row.Field(Of String)("ItemName")
                Let MColorID = row.Field(Of String)("MColorID"), MItemSize = row.Field(Of Int32)("MItemSize")
                Let InvUMID = row.Field(Of String)("InvUMID"), InvQtyBA = row.Field(Of Decimal)("InvQtyBA")
                Let InvQtyIS = row.Field(Of Decimal)("InvQtyIS"), InvQty = row.Field(Of Decimal)("InvQty")
                Group InvQtyIS, InvQty By MItemID, ItemName, MColorID, MItemSize, InvUMID, InvQtyBA Into Grouped = Group
                Select MItemID, ItemName, MColorID, MItemSize, InvUMID, InvQtyBA,
                    InvQtyIS = Grouped.Sum(Function(x) x.InvQtyIS), InvQty = Grouped.Sum(Function(x) x.InvQty)).ToList
    End Function
End Class
