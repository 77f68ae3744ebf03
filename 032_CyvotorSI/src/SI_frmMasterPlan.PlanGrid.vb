' Code-behind for the plan grid of the master plan form: toolbar add/remove and cell edits set
' _IsPlanChanged, and btnPlan runs CalcRSV and PlanSplit before moving to the schedule tab.
' Editing any of the four quantity pairs (BA, PR, MR, OR) goes through dgvPlan_CellValueChanged to
' PlanQtyCalc. PlanQtyCalc converts between inventory and volume units and, unless IsDiff is set,
' rebalances the other quantities so their inventory sum matches InvQtyRQ. The shared
' _IsCalculating flag stops the cell writes made by PlanQtyCalc from re-entering the handler.
Imports Cyvotor.Libs

Partial Public Class SI_frmMasterPlan
    Inherits Libs.JS_Form

#Region "Plan Sorting Event"

    Private Sub JS_GridBarPlan_AftAddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarPlan.AftAddClick
        _IsPlanChanged = True
        ' A new row's required quantities start at zero, because PlanQtyCalc subtracts from
        ' InvQtyRQ when it rebalances.
        dgvPlan("InvQtyRQ", dgvPlan.CurrentCell.RowIndex).Value = 0
        dgvPlan("VolQtyRQ", dgvPlan.CurrentCell.RowIndex).Value = 0
    End Sub

    Private Sub JS_GridBarPlan_AftRemoveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarPlan.AftRemoveClick
        _IsPlanChanged = True
    End Sub

    Private Sub btnPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlan.Click
        ' CalcRSV runs only while the plan is not adjusted, and if it returns False nothing is
        ' split. Quantity edits clear _IsPlanAdjusted, so after any edit CalcRSV must pass again.
        If Not _IsPlanAdjusted AndAlso Not CalcRSV() Then Exit Sub

        PlanSplit()

        '進入排程頁面
        _IsPlanChanged = False

        ' The tab changes only from the first tab. Any other selected tab is left as it is.
        If sptDetail.SelectedTabIndex = 0 Then sptDetail.SelectedTabIndex = 1
    End Sub

    Private Sub dgvPlan_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlan.CellValueChanged
        Dim _Columns As JS_GridColComboEx

        ' A negative column index has no column to look up, so the event is ignored.
        If e.ColumnIndex < 0 Then Exit Sub

        With dgvPlan
            ' Changes raised while the grid is read-only or has no current cell do not fill
            ' columns or recalculate.
            If .ReadOnly Then Exit Sub
            If .CurrentCell Is Nothing Then Exit Sub

            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "ItemID"
                    _Columns = .Columns(e.ColumnIndex)

                    ' If the combo has no selected entry, the row keeps its old item details.
                    If _Columns.SelectedIndex < 0 Then Exit Sub

                    .Item("ItemName", e.RowIndex).Value = _Columns.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Columns.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Columns.ColValue("VolUMID")
                    .Item("IsColor", e.RowIndex).Value = _Columns.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Columns.ColValue("IsSize")

                    _IsPlanChanged = True

                Case "InvQtyBA", "VolQtyBA", "InvQtyPR", "VolQtyPR", "InvQtyMR", "VolQtyMR", "InvQtyOR", "VolQtyOR"
                    ' PlanQtyCalc writes other quantity cells, and each write raises this event
                    ' again. The flag turns those nested events into no-ops, and Finally clears it
                    ' even when the calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    _IsPlanChanged = True
                    _IsPlanAdjusted = False
                    Try
                        PlanQtyCalc(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Recomputes one row after _ColName changes. It first writes the paired unit column, then may
    ''' push the remainder of InvQtyRQ into the next bucket by calling itself for that column. The
    ''' chain stops at OR, which never rebalances, and the row totals are refreshed at each level.
    ''' </summary>
    Private Sub PlanQtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        Dim _Factor As Decimal

        With dgvPlan
            _Factor = CDec(.Item("Factor", _iRow).Value)
            ' A zero or negative factor is treated as 1, so the Vol-to-Inv division never divides
            ' by zero.
            If _Factor <= 0 Then _Factor = 1

            'Inv<->Vol
            Select Case _ColName
                Case "InvQtyBA"
                    ' Inventory is multiplied by Factor and rounded by JS_fQtyRound for the volume
                    ' unit. Example: with Factor 12 and InvQtyBA 30, VolQtyBA becomes the rounded
                    ' value of 360.
                    .Item("VolQtyBA", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, CDec(.Item("InvQtyBA", _iRow).Value * _Factor))
                    ' When IsDiff is set, only the unit conversion happens and the other buckets
                    ' stay untouched.
                    If Not .Item("IsDiff", _iRow).Value Then
                        ' MR absorbs the remainder when iFLevel > 0 or iFGood = 3, otherwise PR
                        ' does. Example: RQ 100, BA 30, PR 0, OR 0 and iFLevel 1 give MR 70. The
                        ' nested MR call then gives OR = 100 - (30 + 0 + 70) = 0, its earlier
                        ' value.
                        If .Item("iFLevel", _iRow).Value > 0 OrElse .Item("iFGood", _iRow).Value = 3 Then
                            .Item("InvQtyMR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyOR", _iRow).Value)
                            PlanQtyCalc("InvQtyMR", _iRow)
                        Else
                            .Item("InvQtyPR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyMR", _iRow).Value + .Item("InvQtyOR", _iRow).Value)
                            PlanQtyCalc("InvQtyPR", _iRow)
                        End If
                    End If
                Case "VolQtyBA"
                    .Item("InvQtyBA", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQtyBA", _iRow).Value / _Factor))
                    If Not .Item("IsDiff", _iRow).Value Then
                        If .Item("iFLevel", _iRow).Value > 0 OrElse .Item("iFGood", _iRow).Value = 3 Then
                            .Item("InvQtyMR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyOR", _iRow).Value)
                            PlanQtyCalc("InvQtyMR", _iRow)
                        Else
                            .Item("InvQtyPR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyMR", _iRow).Value + .Item("InvQtyOR", _iRow).Value)
                            PlanQtyCalc("InvQtyPR", _iRow)
                        End If
                    End If
                Case "InvQtyPR"
                    .Item("VolQtyPR", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, CDec(.Item("InvQtyPR", _iRow).Value * _Factor))
                    If Not .Item("IsDiff", _iRow).Value Then
                        ' An edited PR is rebalanced into MR only in the MR case. Otherwise the
                        ' other buckets stay as they are.
                        If .Item("iFLevel", _iRow).Value > 0 OrElse .Item("iFGood", _iRow).Value = 3 Then
                            .Item("InvQtyMR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyOR", _iRow).Value)
                            PlanQtyCalc("InvQtyMR", _iRow)
                        End If
                    End If
                Case "VolQtyPR"
                    .Item("InvQtyPR", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQtyPR", _iRow).Value / _Factor))
                    If Not .Item("IsDiff", _iRow).Value Then
                        If .Item("iFLevel", _iRow).Value > 0 OrElse .Item("iFGood", _iRow).Value = 3 Then
                            .Item("InvQtyMR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyOR", _iRow).Value)
                            PlanQtyCalc("InvQtyMR", _iRow)
                        End If
                    End If
                Case "InvQtyMR"
                    .Item("VolQtyMR", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, CDec(.Item("InvQtyMR", _iRow).Value * _Factor))
                    If Not .Item("IsDiff", _iRow).Value Then
                        If .Item("iFLevel", _iRow).Value > 0 OrElse .Item("iFGood", _iRow).Value = 3 Then
                            ' After an MR change, OR takes the remainder. Example: RQ 100, BA 30,
                            ' PR 0 and MR 50 give OR 20.
                            .Item("InvQtyOR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyMR", _iRow).Value)
                            PlanQtyCalc("InvQtyOR", _iRow)
                        End If
                    End If
                Case "VolQtyMR"
                    .Item("InvQtyMR", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQtyMR", _iRow).Value / _Factor))
                    If Not .Item("IsDiff", _iRow).Value Then
                        If .Item("iFLevel", _iRow).Value > 0 OrElse .Item("iFGood", _iRow).Value = 3 Then
                            .Item("InvQtyOR", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - (.Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyMR", _iRow).Value)
                            PlanQtyCalc("InvQtyOR", _iRow)
                        End If
                    End If
                ' OR is the end of the chain and only converts units.
                Case "InvQtyOR"
                    .Item("VolQtyOR", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, CDec(.Item("InvQtyOR", _iRow).Value * _Factor))
                Case "VolQtyOR"
                    .Item("InvQtyOR", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQtyOR", _iRow).Value / _Factor))
            End Select

            'Total
            .Item("InvQtyRSum", _iRow).Value = .Item("InvQtyBA", _iRow).Value + .Item("InvQtyPR", _iRow).Value + .Item("InvQtyMR", _iRow).Value + .Item("InvQtyOR", _iRow).Value
            .Item("VolQtyRSum", _iRow).Value = .Item("VolQtyBA", _iRow).Value + .Item("VolQtyPR", _iRow).Value + .Item("VolQtyMR", _iRow).Value + .Item("VolQtyOR", _iRow).Value
        End With

    End Sub

#End Region

End Class
