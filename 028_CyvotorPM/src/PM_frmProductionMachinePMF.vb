Imports Cyvotor.Libs

''' <summary>
''' Totals of the order lines picked for the machine schedule (Data, from PM_frmProductionMachinePM) by
''' product: quantity ordered and quantity already scheduled.
''' </summary>
Public Class PM_frmProductionMachinePMF

    ''' <summary>
    ''' Holds the picked order lines and must be set before the form loads, because Me_Load passes
    ''' it straight to Totals.
    ''' </summary>
    Public Property Data As DataTable

    Private Sub Grid()
        dgvDetail.Dock = DockStyle.Fill
        Dim _Col As New JS_GridCol(GridID(), dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .IsViewUM = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Overridable so that the derived materials view can use its own column layout.
    ''' </summary>
    Protected Overridable Function GridID() As String
        Return "MPS2S"
    End Function

    ''' <summary>
    ''' Groups the rows by item, name, colour, size and unit, and sums InvQty and InvQtyMP per
    ''' group. For example, two lines of one item, colour and size with InvQty 10 and 5 give one row
    ''' with 15. The result is a list of an anonymous type, returned as Object.
    ''' </summary>
    Protected Overridable Function Totals() As Object
        Return (From row In Data
                Let FItemID = row.Field(Of String)("FItemID"), ItemName = row.Field(Of String)("ItemName")
                Let FColorID = row.Field(Of String)("FColorID"), FItemSize = row.Field(Of Int32)("FItemSize")
                Let InvUMID = row.Field(Of String)("InvUMID")
                Let InvQty = row.Field(Of Decimal)("InvQty"), InvQtyMP = row.Field(Of Decimal)("InvQtyMP")
                Group InvQty, InvQtyMP By FItemID, ItemName, FColorID, FItemSize, InvUMID Into Grouped = Group
                Select FItemID, ItemName, FColorID, FItemSize, InvUMID,
                    InvQty = Grouped.Sum(Function(x) x.InvQty), InvQtyMP = Grouped.Sum(Function(x) x.InvQtyMP)).ToList
    End Function

    ''' <summary>
    ''' The grid is set up before its data source is assigned.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid()
        dgvDetail.DataSource = Totals()
        JS_ActionBar1.Status = JS_System.DataFind
    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        Me.CloseButton = True
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
