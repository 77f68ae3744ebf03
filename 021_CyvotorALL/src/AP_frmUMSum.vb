' Totals the kilogram quantity of the rows in ItemData and shows it for editing. On OK, it
' rescales every kilogram row so that the rows add up to the entered total. A row counts by InvQty
' when InvUMID is KG, otherwise by VolQty when VolUMID is KG, and the other quantity is recomputed
' through Factor. InvQty and VolQty hold column names, so a caller can point the form at other
' columns before it loads.
Imports Cyvotor.Libs
Public Class AP_frmUMSum

    Public Property ItemData() As DataTable
    Public Property InvQty() As String = "InvQty"
    Public Property VolQty() As String = "VolQty"
    ''' <summary>
    ''' Holds the total computed at load time, which Allo uses as the denominator of the scaling
    ''' ratio.
    ''' </summary>
    Private Property QtyKGS() As Decimal

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DataLoad()
    End Sub

#Region "Events"
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Allo()
        ' Commits the rewritten quantities to the table the caller passed in.
        ItemData.AcceptChanges()
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
#End Region

    Private Sub DataLoad()
        Dim QtyKG As Decimal = 0
        For Each row As DataRow In ItemData.Rows
            ' A row where both units are KG counts only its InvQty, and a null quantity adds 0.
            If row("InvUMID").ToString.ToUpper.Equals("KG") Then
                QtyKG += row.Field(Of Decimal?)(InvQty).GetValueOrDefault()
            ElseIf row("VolUMID").ToString.ToUpper.Equals("KG") Then
                QtyKG += row.Field(Of Decimal?)(VolQty).GetValueOrDefault()
            End If
        Next
        nudQtyKG.Value = QtyKG
        QtyKGS = QtyKG
    End Sub

    Private Sub Allo()
        ' When the original or the entered total is zero, no rows change, which also avoids
        ' dividing by zero.
        If QtyKGS > 0 AndAlso nudQtyKG.Value > 0 Then
            Dim Distribute As Decimal = 0
            ' For example, a loaded total of 100 and an entered total of 150 give a Ratio of 1.5,
            ' so a 40 kg row becomes 60.
            Dim Ratio = nudQtyKG.Value / QtyKGS
            Dim query = From row In ItemData _
            Let RowID = JS_fIsNull(row.Field(Of String)("RowID"), "") _
            Let InvUMID = JS_fIsNull(row.Field(Of String)("InvUMID"), "").ToString.ToUpper _
            Let VolUMID = JS_fIsNull(row.Field(Of String)("VolUMID"), "").ToString.ToUpper _
            Let InvQtyR = JS_fIsNull(row.Field(Of Decimal?)(InvQty), 0) _
            Let VolQtyR = JS_fIsNull(row.Field(Of Decimal?)(VolQty), 0) _
            Let Factor = JS_fIsNull(row.Field(Of Decimal?)("Factor"), 0) _
            Where InvUMID.Equals("KG") OrElse VolUMID.Equals("KG") _
            Select RowID, InvUMID, VolUMID, InvQty = InvQtyR, VolQty = VolQtyR, Factor
            For i As Integer = 0 To query.Count - 1
                Dim RowID As String = query(i).RowID
                Dim InvQtyR As Decimal = 0
                Dim VolQtyR As Decimal = 0
                Dim Factor As Decimal = query(i).Factor
                ' The last row takes whatever is left of the entered total, so rounding in the
                ' earlier rows cannot make the sum drift. For example, with an entered 10, earlier
                ' rows of 3.3333 and 3.3333 leave 3.3334 for the last row.
                If i = query.Count - 1 Then 'Record Cuối
                    If query(i).InvUMID.Equals("KG") Then
                        InvQtyR = nudQtyKG.Value - Distribute
                        VolQtyR = InvQtyR * Factor
                        AlloSet(RowID, InvQtyR, VolQtyR)
                    ElseIf query(i).VolUMID.Equals("KG") Then
                        VolQtyR = nudQtyKG.Value - Distribute
                        ' With a zero Factor, InvQty stays 0.
                        If Not Factor = 0 Then InvQtyR = VolQtyR / Factor
                        AlloSet(RowID, InvQtyR, VolQtyR)
                    End If
                Else 'Record không phải Record Cuối
                    If query(i).InvUMID.Equals("KG") Then
                        InvQtyR = query(i).InvQty * Ratio
                        VolQtyR = InvQtyR * Factor
                        Distribute += InvQtyR
                        AlloSet(RowID, InvQtyR, VolQtyR)
                    ElseIf query(i).VolUMID.Equals("KG") Then
                        VolQtyR = query(i).VolQty * Ratio
                        If Not Factor = 0 Then InvQtyR = VolQtyR / Factor
                        Distribute += VolQtyR
                        AlloSet(RowID, InvQtyR, VolQtyR)
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub AlloSet(ByVal _RowID As String, ByVal _InvQty As Decimal, ByVal _VolQty As Decimal)
        For Each row As DataRow In ItemData.Rows
            ' Only the first row with a matching RowID is updated.
            If row("RowID").Equals(_RowID) Then
                row(InvQty) = _InvQty
                row(VolQty) = _VolQty
                Exit For
            End If
        Next
    End Sub

End Class
