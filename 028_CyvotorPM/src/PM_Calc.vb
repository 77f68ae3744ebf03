Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs

''' <summary>
''' Quantity rules the production screens share on their item grids (InvUMID, VolUMID, Factor,
''' IsFixedFactor and the quantity pairs InvQty&lt;x&gt;/VolQty&lt;x&gt;), the allocation of an available
''' quantity over the lines of one item, and the staging of a document's lines under a session.
''' </summary>
Public Module PM_Calc

    Public Function IsSameUM(ByVal _Grid As DataGridView, ByVal _Row As Integer) As Boolean
        With _Grid
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

    ''' <summary>
    ''' Keeps the pair InvQty&amp;_Sfx / VolQty&amp;_Sfx of a line in step through its Factor after one of them
    ''' (_IsVol: the volume one) changed: the volume quantity is the inventory one times the factor; from a
    ''' volume quantity, the inventory one is the same in the same unit, divided by a fixed factor, or the
    ''' factor follows when both are given.
    ''' </summary>
    Public Sub QtyPair(ByVal _Grid As DataGridView, ByVal _Sfx As String, ByVal _IsVol As Boolean, ByVal _iRow As Integer)
        Dim _Inv As String = "InvQty" & _Sfx, _Vol As String = "VolQty" & _Sfx
        With _Grid
            If Not _IsVol Then
                .Item(_Vol, _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item(_Inv, _iRow).Value * .Item("Factor", _iRow).Value)
            ElseIf IsSameUM(_Grid, _iRow) Then
                .Item(_Inv, _iRow).Value = .Item(_Vol, _iRow).Value
                .Item("Factor", _iRow).Value = 1
            ElseIf JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 OrElse .Item(_Inv, _iRow).Value = 0 Then
                If .Item("Factor", _iRow).Value = 0 Then
                    .Item(_Inv, _iRow).Value = 0
                Else
                    .Item(_Inv, _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item(_Vol, _iRow).Value / .Item("Factor", _iRow).Value)
                End If
            Else
                .Item("Factor", _iRow).Value = .Item(_Vol, _iRow).Value / .Item(_Inv, _iRow).Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' InvQty/VolQty/Factor of a line after _ColName changed; a new inventory quantity (or none yet)
    ''' takes the item's factor between its two units first.
    ''' </summary>
    Public Sub QtyCalc(ByVal _Grid As DataGridView, ByVal _ItemID As String, ByVal _ColName As String, ByVal _iRow As Integer)
        With _Grid
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item(_ItemID, _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If
        End With
        QtyPair(_Grid, "", _ColName.Equals("VolQty"), _iRow)
    End Sub

    ''' <summary>
    ''' Cost of a line after _ColName changed: the amount (_AmtCol) is the quantity times the unit cost set,
    ''' and the other unit cost follows from the amount; a new amount gives both unit costs.
    ''' </summary>
    Public Sub CostCalc(ByVal _Grid As DataGridView, ByVal _ColName As String, ByVal _iRow As Integer, Optional ByVal _AmtCol As String = "CostAmt")
        With _Grid
            Select Case _ColName
                Case "InvCost" : .Item(_AmtCol, _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                Case "VolCost" : .Item(_AmtCol, _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
            End Select
            If Not _ColName.Equals("VolCost") Then
                .Item("VolCost", _iRow).Value = If(.Item("VolQty", _iRow).Value <> 0, .Item(_AmtCol, _iRow).Value / .Item("VolQty", _iRow).Value, 0)
            End If
            If Not _ColName.Equals("InvCost") Then
                .Item("InvCost", _iRow).Value = If(.Item("InvQty", _iRow).Value <> 0, .Item(_AmtCol, _iRow).Value / .Item("InvQty", _iRow).Value, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Hands an available quantity out over the lines, in their order: each line gets what it asks
    ''' (_Asked) while any is left, the last one served gets the rest, the others nothing. Returns the
    ''' quantity each line gets.
    ''' </summary>
    Public Function Allocate(ByVal _Available As Decimal, ByVal _Asked As IList(Of Decimal)) As Decimal()
        Dim _Got(_Asked.Count - 1) As Decimal
        Dim _Left As Decimal = _Available
        For i As Integer = 0 To _Asked.Count - 1
            If _Left <= 0 Then Exit For
            _Got(i) = If(_Left >= _Asked(i), _Asked(i), _Left)
            _Left -= _Asked(i)
        Next
        Return _Got
    End Function

    ''' <summary>
    ''' Stages the lines of _Table that are not deleted, renumbered in iRow, under _SessionID through the
    ''' procedure _SP: @SRowID is the line's RowID, then one parameter per column of _Params.
    ''' </summary>
    Public Function SaveTmp(ByVal _Table As DataTable, ByVal _SP As String, ByVal _Params As String(), ByVal _SessionID As String) As Boolean
        Dim cnn As New SqlConnection(Common.AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            For i As Integer = 0 To _Table.Rows.Count - 1
                Dim dr As DataRow = _Table.Rows(i)
                If dr.RowState = DataRowState.Deleted Then Continue For
                If dr.RowState = DataRowState.Unchanged Then dr.SetAdded()
                dr("iRow") = i : dr.EndEdit()
            Next
            cnn.Open()
            da.InsertCommand = New SqlCommand(_SP, cnn)
            With da.InsertCommand
                .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                For Each _Name As String In _Params
                    .Parameters.Add("@" & _Name, DbTypeOf(_Table.Columns(_Name).DataType), 0, _Name)
                Next
                .Parameters.Add("@iRow", SqlDbType.Int, 0, "iRow")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            da.UpdateCommand = da.InsertCommand
            Dim _Changed As DataTable = _Table.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not _Changed Is Nothing Then da.Update(_Changed)
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            cnn.Close() : cnn.Dispose()
        End Try
    End Function

    Private Function DbTypeOf(ByVal _Type As Type) As SqlDbType
        Select Case Type.GetTypeCode(_Type)
            Case TypeCode.Boolean : Return SqlDbType.Bit
            Case TypeCode.Byte : Return SqlDbType.TinyInt
            Case TypeCode.Int16, TypeCode.Int32 : Return SqlDbType.Int
            Case TypeCode.Int64 : Return SqlDbType.BigInt
            Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single : Return SqlDbType.Decimal
            Case TypeCode.DateTime : Return SqlDbType.DateTime
            Case Else : Return SqlDbType.NVarChar
        End Select
    End Function

End Module
