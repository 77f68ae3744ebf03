Imports Cyvotor.Libs

''' <summary>
''' Allocation by product: the lines of Data are summed by item, colour and size (the columns named
''' by ItemID, ColorID, ItemSize, with ItemName shown); a new total typed for a product is spread
''' over its lines in proportion to their InvQty, rounded to the quantity decimals of the setup with
''' the rest on the last line. VolQty follows as InvQty × Factor. Editable when iStatus is 2 or 3.
''' </summary>
Public Class AP_frmItemSum
    Property ItemID As String = "ItemID"
    Property ItemName As String = "ItemName"
    Property ColorID As String = "ColorID"
    Property ItemSize As String = "ItemSize"
    Property iStatus As Byte = 0
    Property Data As DataTable
    Private _dtSum As New DataTable

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With _dtSum.Columns
            .Add("ItemID") : .Add("ItemName") : .Add("ColorID") : .Add("ItemSize")
            .Add("InvQty", GetType(Decimal)) : .Add("NewQty", GetType(Decimal))
        End With
        For Each _Row As DataRow In Lines(Nothing)
            Dim _Sum As DataRow = Nothing
            For Each _S As DataRow In _dtSum.Rows
                If IsSame(_S, _Row) Then _Sum = _S : Exit For
            Next
            If _Sum Is Nothing Then _Sum = _dtSum.Rows.Add(_Row(ItemID), IIf(Data.Columns.Contains(ItemName), _Row(ItemName), ""), _Row(ColorID), _Row(ItemSize), 0, 0)
            _Sum("InvQty") += Funs.JS_fIsNull(_Row("InvQty"), 0)
            _Sum("NewQty") = _Sum("InvQty")
        Next
        dgvList.DataSource = _dtSum
        dgvList.ReadOnly = iStatus < 2
        For Each _Col As DataGridViewColumn In dgvList.Columns
            _Col.ReadOnly = Not _Col.Name.Equals("NewQty")
        Next
        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = iStatus >= 2
        JS_ActionBar1.CloseEnable = True
    End Sub

    Private Function IsSame(ByVal _Sum As DataRow, ByVal _Row As DataRow) As Boolean
        Return _Sum("ItemID").ToString = _Row(ItemID).ToString AndAlso _Sum("ColorID").ToString = _Row(ColorID).ToString AndAlso _Sum("ItemSize").ToString = _Row(ItemSize).ToString
    End Function

    ''' <summary>
    ''' The lines of Data with an item, all of them or only those of one product.
    ''' </summary>
    Private Function Lines(ByVal _Sum As DataRow) As List(Of DataRow)
        Dim _List As New List(Of DataRow)
        For Each _Row As DataRow In Data.Rows
            If _Row.RowState = DataRowState.Deleted OrElse Funs.JS_fIsNull(_Row(ItemID), "").Equals("") Then Continue For
            If _Sum Is Nothing OrElse IsSame(_Sum, _Row) Then _List.Add(_Row)
        Next
        Return _List
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        dgvList.EndEdit()
        Dim _Dec As Byte = New JS_APSetup().DecQty
        For Each _Sum As DataRow In _dtSum.Rows
            If _Sum("NewQty") = _Sum("InvQty") Then Continue For
            Dim _Lines As List(Of DataRow) = Lines(_Sum)
            Dim _Rest As Decimal = _Sum("NewQty")
            For i As Integer = 0 To _Lines.Count - 1
                Dim _Qty As Decimal = _Rest
                If i < _Lines.Count - 1 Then
                    If _Sum("InvQty") = 0 Then
                        _Qty = Decimal.Round(_Sum("NewQty") / _Lines.Count, _Dec)
                    Else
                        _Qty = Decimal.Round(_Sum("NewQty") * Funs.JS_fIsNull(_Lines(i)("InvQty"), 0) / _Sum("InvQty"), _Dec)
                    End If
                End If
                _Lines(i)("InvQty") = _Qty
                If Data.Columns.Contains("VolQty") AndAlso Data.Columns.Contains("Factor") Then _Lines(i)("VolQty") = _Qty * Funs.JS_fIsNull(_Lines(i)("Factor"), 1)
                _Rest -= _Qty
            Next
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
