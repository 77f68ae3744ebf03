' Keeps each row of the dgvS, dgvM and dgvF grids internally consistent: when a quantity, cost,
' unit price or VAT cell changes, the dependent cells in the same row are recomputed. The
' CellValueChanged handlers pick a calc routine by column name. Those routines chain into one
' another: an amount edit updates unit prices and then VAT, a cost edit updates CostAmt and then
' the other per-unit cost, and a dgvM quantity edit updates the factor or the other quantity and
' then cost. The shared _IsCalculating flag stops the handlers from running again on the routines'
' own cell writes, and a Status of 1 or lower turns every handler off. The CellEnter handlers
' reload the LocationID dropdown for the row's store.
Imports Cyvotor.Libs


Partial Public Class OM_frmProcessingFinished
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Sets BaseAmtBefVAT to the edited unit price times its matching quantity, for example InvQty
    ''' 4 × InvUnit 2.5 = 10. It then lets UnitGCS adjust the related unit values and finishes with
    ''' the VAT split. When BaseAmtBefVAT itself was edited, only the unit and VAT steps run.
    ''' </summary>
    Private Sub AmtCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS
            Select Case _ColName

                Case "InvUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                    UnitGCS("InvUnit", _iRow)
                Case "VolUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value
                    UnitGCS("VolUnit", _iRow)

                Case "BaseAmtBefVAT"
                    UnitGCS("BaseAmtBefVAT", _iRow)
            End Select
        End With

        ' Runs for every column name, including ones matched by no case above, so the before, VAT
        ' and after amounts are always rebuilt from the current BaseAmtBefVAT.
        VATCalcS("BaseAmtBefVAT", _iRow)

    End Sub

    ''' <summary>
    ''' For a VATID or base amount change, a JS_VATCalc is fed the row's VAT code (an empty string
    ''' when null) and the base amount, and its three results overwrite the row. For a manual
    ''' BaseAmtVAT edit, the typed VAT is kept and only the total is rebuilt, for example 100 + 7 =
    ''' 107.
    ''' </summary>
    Private Sub VATCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS
            Select Case _ColName
                Case "VATID", "BaseAmtBefVAT"
                    Dim FVat As JS_VATCalc = New JS_VATCalc
                    FVat.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    FVat.AmtCalcVAT = .Item("BaseAmtBefVAT", _iRow).Value
                    FVat.IsOrgl = False
                    FVat.Calc()
                    ' This write to a watched column raises CellValueChanged again. The handler
                    ' returns at once because _IsCalculating is still set.
                    .Item("BaseAmtBefVAT", _iRow).Value = FVat.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = FVat.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = FVat.AmtAftVAT

                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Derives the opposite per-unit cost by dividing CostAmt by the other unit's quantity, for
    ''' example CostAmt 120 / VolQty 40 gives VolCost 3. A zero quantity gives 0 instead of dividing
    ''' by zero. A CostAmt change refreshes both unit costs.
    ''' </summary>
    Private Sub UnitCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS
            Select Case _ColName
                Case "InvCost"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If

                Case "CostAmt"
                    UnitCalcS("InvCost", _iRow)
                    UnitCalcS("VolCost", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Multiplies the edited unit cost by its own quantity to get CostAmt, for example InvQty 10 ×
    ''' InvCost 12 = 120. It then calls UnitCalcS so the other unit cost follows the new total.
    ''' </summary>
    Private Sub CostCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS
            Select Case _ColName
                Case "InvCost"
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalcS("InvCost", _iRow)

                Case "VolCost"
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalcS("VolCost", _iRow)

                Case "CostAmt"
                    UnitCalcS("CostAmt", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Keeps InvQty, VolQty and Factor on a dgvM row consistent, then recomputes costs from
    ''' InvCost.
    ''' </summary>
    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvM
            ' Factor is reloaded from the item's unit conversion only when InvQty is the edited
            ' column or InvQty is still 0. Otherwise a factor the user typed or derived earlier is
            ' kept.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("MItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, _
                                                            .Item("VolUMID", _iRow).Value, 1)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' VolQty = InvQty × Factor, rounded for the volume unit; for example, InvQty 3
                    ' with Factor 12 gives 36 before rounding.
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When both units are the same, the two quantities are mirrored and the factor
                    ' is forced to 1.
                    If IsSameUMM(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' With a fixed factor, InvQty is derived from VolQty, for example 36 / 12
                        ' = 3. A zero factor yields InvQty 0 instead of a division error.
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' Without a fixed factor, an empty InvQty is derived from the factor.
                            ' An existing InvQty instead makes the factor follow the new ratio,
                            ' for example VolQty 30 / InvQty 3 gives Factor 10.
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If

            End Select
        End With

        ' Recomputing from InvCost makes CostAmt follow the new InvQty, and then VolCost is
        ' re-derived from the new VolQty.
        CostCalcM("InvCost", _iRow)

    End Sub

    ''' <summary>
    ''' Same rules as UnitCalcS, applied to dgvM rows.
    ''' </summary>
    Private Sub UnitCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvM
            Select Case _ColName
                Case "InvCost"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If

                Case "CostAmt"
                    UnitCalcM("InvCost", _iRow)
                    UnitCalcM("VolCost", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same rules as CostCalcS on dgvM. QtyCalcM relies on the InvCost case to refresh cost after
    ''' quantities change.
    ''' </summary>
    Private Sub CostCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvM
            Select Case _ColName
                Case "InvCost"
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalcM("InvCost", _iRow)

                Case "VolCost"
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalcM("VolCost", _iRow)

                Case "CostAmt"
                    UnitCalcM("CostAmt", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' When the LocationID cell is entered, its column dropdown is rebuilt for that row's StoreID
    ''' so the choices match the row's store. Header cells, other columns and a Status of 1 or lower
    ''' skip this.
    ''' </summary>
    Private Sub dgvF_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                        Handles dgvF.CellEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvF
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _storeid As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(.Columns("LocationID"), _storeid, True)
        End With

    End Sub
    ''' <summary>
    ''' Routes dgvF edits to the F-grid calc routines. Quantity edits also mark _IsFChange.
    ''' </summary>
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                Handles dgvF.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvF
            ' Value changes raised while the grid has no current cell are ignored.
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                Case "Factor", _
                     "InvQty", "VolQty", _
                    "InvCost", "VolCost", "CostAmt", _
                    "InvUnit", "VolUnit", _
                    "VATID", "BaseAmtBefVAT", "BaseAmtVAT"
                    ' Cells written by a calc routine raise this event again. The flag makes those
                    ' nested calls return, so a change does not recurse through the chain.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case .Columns(e.ColumnIndex).Name
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalcF(.Columns(e.ColumnIndex).Name, e.RowIndex)
                                _IsFChange = True
                            Case "InvCost", "VolCost", "CostAmt"
                                CostCalcC(.Columns(e.ColumnIndex).Name, e.RowIndex)
                            Case "InvUnit", "VolUnit", "BaseAmtBefVAT"
                                AmtCalcGC(.Columns(e.ColumnIndex).Name, e.RowIndex)
                            Case "VATID", "BaseAmtVAT"
                                VATCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        End Select
                    Finally
                        ' Cleared in Finally so that an exception in a calc routine does not leave
                        ' the flag set, which would silently block every later recalculation.
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Deleting an F row counts as a change, just as a quantity edit does.
    ''' </summary>
    Private Sub dgvF_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) _
                Handles dgvF.UserDeletedRow
        _IsFChange = True
    End Sub

    ''' <summary>
    ''' Same LocationID dropdown refresh as dgvF_CellEnter, for the S grid.
    ''' </summary>
    Private Sub dgvS_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                        Handles dgvS.CellEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvS
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _storeid As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(.Columns("LocationID"), _storeid, True)
        End With

    End Sub
    ''' <summary>
    ''' Routes dgvS edits to the S routines, using the same re-entrancy guard as dgvF. Unlike dgvF,
    ''' no change flag is set here.
    ''' </summary>
    Private Sub dgvS_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                Handles dgvS.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvS
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                Case "Factor", _
                     "InvQty", "VolQty", _
                    "InvCost", "VolCost", "CostAmt", _
                    "InvUnit", "VolUnit", _
                    "VATID", "BaseAmtBefVAT", "BaseAmtVAT"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case .Columns(e.ColumnIndex).Name
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalcS(.Columns(e.ColumnIndex).Name, e.RowIndex)
                            Case "InvCost", "VolCost", "CostAmt"
                                CostCalcS(.Columns(e.ColumnIndex).Name, e.RowIndex)
                            Case "InvUnit", "VolUnit", "BaseAmtBefVAT"
                                AmtCalcS(.Columns(e.ColumnIndex).Name, e.RowIndex)
                            Case "VATID", "BaseAmtVAT"
                                VATCalcS(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same LocationID dropdown refresh for the M grid, keyed on the row's StoreID.
    ''' </summary>
    Private Sub dgvM_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                Handles dgvM.CellEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvM
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _storeid As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(.Columns("LocationID"), _storeid, True)
        End With

    End Sub

End Class
