' Handles the grid and combo events of the production material form and keeps each row's
' quantities consistent. Edits to quantity or factor columns in the dgvF, dgvP and dgvM grids pass
' through one shared _IsCalculating flag to QtyCalcF, QtyCalcP or QtyCalcM. The recalculation's
' own writes to cells would otherwise raise CellValueChanged again. Paired Date1/Date2 columns are
' kept in order in all three grids. The dgvF handlers also append rows to _dtF through
' DataAddRowF, and MenuAdd builds the dgvF context menu. Every grid handler does nothing while
' Status is 1 or lower.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports DevComponents.DotNetBar

Partial Public Class PM_frmProductionMaterial
    Inherits Cyvotor.Libs.JS_Form

#Region "Property"
#End Region

#Region "Qty Calculations"
    'Columns: InvUMID VolUMID IsFixedFactor Factor InvQtyDM VolQtyDM InvQtyBA VolQtyBA InvQty VolQty 
    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvM
            Select Case _ColName
                Case "InvQtyDM", "Factor"
                    ' An inventory or factor edit pushes volume forward for both pairs, each
                    ' passed with VolUMID through JS_fQtyRound. For example, InvQtyDM 10 with
                    ' Factor 2.5 gives VolQtyDM from 25.
                    .Item("VolQtyDM", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQtyDM", _iRow).Value * .Item("Factor", _iRow).Value)
                    .Item("VolQtyBA", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQtyBA", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQtyDM"
                    ' With matching units the volume is copied straight to inventory and the
                    ' factor forced to 1. No division takes place.
                    If IsSameUMM(_iRow) = True Then
                        .Item("InvQtyDM", _iRow).Value = .Item("VolQtyDM", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' With a fixed factor, inventory follows from volume divided by Factor. A
                        ' zero factor yields 0 instead of a division by zero.
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQtyDM", _iRow).Value = 0
                            Else
                                .Item("InvQtyDM", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQtyDM", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' With a free factor and no inventory yet, inventory is derived from
                            ' the current factor. For example, VolQtyDM 25 with Factor 2.5 gives
                            ' InvQtyDM from 10.
                            If .Item("InvQtyDM", _iRow).Value = 0 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQtyDM", _iRow).Value = 0
                                Else
                                    .Item("InvQtyDM", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQtyDM", _iRow).Value / .Item("Factor", _iRow).Value)
                                End If
                            Else
                                ' With a free factor and inventory already present, the factor
                                ' itself is recomputed instead. For example, VolQtyDM 30 over
                                ' InvQtyDM 12 gives Factor 2.5. This value is not rounded.
                                .Item("Factor", _iRow).Value = .Item("VolQtyDM", _iRow).Value / .Item("InvQtyDM", _iRow).Value
                            End If
                        End If
                    End If
                    ' Editing VolQtyDM also re-runs the same conversion for the BA pair; a free factor
                    ' just derived from the DM pair carries to the BA volume, as a Factor edit does.
                    If IsSameUMM(_iRow) = True Then
                        .Item("InvQtyBA", _iRow).Value = .Item("VolQtyBA", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQtyBA", _iRow).Value = 0
                            Else
                                .Item("InvQtyBA", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQtyBA", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            If .Item("InvQtyBA", _iRow).Value = 0 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQtyBA", _iRow).Value = 0
                                Else
                                    .Item("InvQtyBA", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQtyBA", _iRow).Value / .Item("Factor", _iRow).Value)
                                End If
                            Else
                                ' Unlike the DM branch above, the BA side keeps InvQtyBA here and
                                ' recomputes VolQtyBA from it and the factor.
                                .Item("VolQtyBA", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQtyBA", _iRow).Value * .Item("Factor", _iRow).Value)
                            End If
                        End If
                    End If
                ' The BA inventory edit only updates BA volume, while an InvQtyDM edit also
                ' refreshes the BA volume.
                Case "InvQtyBA"
                    .Item("VolQtyBA", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQtyBA", _iRow).Value * .Item("Factor", _iRow).Value)
                ' The VolQtyBA edit mirrors the VolQtyDM logic for the BA pair alone. When the
                ' factor is free and InvQtyBA is non-zero, the factor is recomputed from BA
                ' values, for example 12 over 4 gives 3.
                Case "VolQtyBA"
                    If IsSameUMM(_iRow) = True Then
                        .Item("InvQtyBA", _iRow).Value = .Item("VolQtyBA", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQtyBA", _iRow).Value = 0
                            Else
                                .Item("InvQtyBA", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQtyBA", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            If .Item("InvQtyBA", _iRow).Value = 0 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQtyBA", _iRow).Value = 0
                                Else
                                    .Item("InvQtyBA", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQtyBA", _iRow).Value / .Item("Factor", _iRow).Value)
                                End If
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQtyBA", _iRow).Value / .Item("InvQtyBA", _iRow).Value
                            End If
                        End If
                    End If
            End Select

            ' Runs after every case, so the net columns also reflect any factor or quantity
            ' written above.
            QtySumM(_iRow)
        End With
    End Sub
    ''' <summary>
    ''' Net quantities are the DM values minus the BA values. For example, InvQtyDM 10 and InvQtyBA
    ''' 4 give InvQty 6.
    ''' </summary>
    Private Sub QtySumM(ByVal _iRow As Integer)
        With dgvM
            .Item("InvQty", _iRow).Value = .Item("InvQtyDM", _iRow).Value - .Item("InvQtyBA", _iRow).Value
            .Item("VolQty", _iRow).Value = .Item("VolQtyDM", _iRow).Value - .Item("VolQtyBA", _iRow).Value
        End With
    End Sub
#End Region

#Region "dgvF"

    Private Sub dgvF_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        ' Edits are only acted on while Status is above 1.
        If Status <= 1 Then Exit Sub

        With dgvF
            ' Value changes raised while the grid has no current cell are ignored.
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name

            Select Case _ColName
                ' Picking an item copies its attributes from the selected combo row into the grid
                ' row. A change with no selection (SelectedIndex below 0) leaves the row
                ' untouched.
                Case "FItemID"
                    Dim _Cbo As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    If _Cbo.SelectedIndex < 0 Then Exit Select
                    .Item("ItemName", e.RowIndex).Value = _Cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Cbo.ColValue("VolUMID")
                    .Item("iItem", e.RowIndex).Value = _Cbo.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Cbo.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Cbo.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _Cbo.ColValue("Factor")
                    ' Factor stays editable only when the item's factor is not fixed and its two
                    ' units differ. Otherwise it is locked.
                    .Item("Factor", e.RowIndex).ReadOnly = If(Not CBool(.Item("IsFixedFactor", e.RowIndex).Value) AndAlso Not IsSameUMF(e.RowIndex), False, True)

                Case "Factor", "InvQty", "VolQty"
                    ' A change raised by the calculation's own cell writes is skipped. The flag is
                    ' reset in Finally, so an exception in the calculation cannot leave all three
                    ' grids blocked.
                    If _IsCalculating = True Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcF(_ColName, e.RowIndex)
                        ' Marks the F data as changed only after a calculation has completed.
                        _IsFChange = True
                    Finally
                        _IsCalculating = False
                    End Try

                Case "Date1"
                    ' DateDiff returns Date2 minus Date1 in days. If Date2 falls two days earlier,
                    ' the result is -2 and Date2 is raised to Date1. The write fires this handler
                    ' again for Date2, where the difference is now 0, so nothing further changes.
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If

                Case "Date2"
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub

    Private Sub dgvF_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvF
            ' Adds a row only when the validated cell is on the grid's last row and that row
            ' already has an FItemID.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub

            DataAddRowF()
        End With
    End Sub
    Private Sub dgvF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Click
        If Status <= 1 Then Exit Sub
        ' Click and Enter both create the first row only in an empty grid, and only when BefDetail
        ' returns True.
        If dgvF.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowF()
    End Sub
    Private Sub dgvF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Enter
        If Status <= 1 Then Exit Sub
        If dgvF.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowF()
    End Sub

    Private Sub dgvF_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserDeletedRow
        ' Row deletion counts as a change, just as a quantity calculation does.
        _IsFChange = True
    End Sub

    Private Sub DataAddRowF()
        ' New rows are added only when _PM.IsPPNoneSO is True and no SO ID is shown in lblSOID.
        If _PM.IsPPNoneSO = False Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub

        JS_sDataAddRow(_dtF)
        ' Reads the last row of _dtF, which relies on JS_sDataAddRow having appended the new row
        ' there. The SO row IDs and color ID are set to empty strings rather than left unset.
        With _dtF.Rows(_dtF.Rows.Count - 1)
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("FColorID") = ""
        End With
    End Sub

#End Region

#Region "dgvP"
    Private Sub dgvP_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvP.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub

        With dgvP
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name

            Select Case _ColName
                ' Any quantity or factor column of dgvP is sent to QtyCalcP behind the same guard
                ' as dgvF.
                Case "Factor", "InvQtyRQ", "VolQtyRQ", "InvQtyBA", "VolQtyBA", "InvQtyRS", "VolQtyRS"
                    If _IsCalculating = True Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcP(_ColName, e.RowIndex)
                        _IsPChange = True
                    Finally
                        _IsCalculating = False
                    End Try
                ' Keeps Date1 no later than Date2, with the same re-entry as in dgvF settling
                ' after one extra call.
                Case "Date1"
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If

                Case "Date2"
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub

    Private Sub dgvP_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvP.UserDeletedRow
        _IsPChange = True
    End Sub
#End Region

#Region "dgvM"
    Private Sub dgvM_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub

        With dgvM
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name

            Select Case _ColName
                ' Goes through QtyCalcM, so an edit here also rewrites the net InvQty and VolQty
                ' through QtySumM.
                Case "Factor", "InvQtyDM", "VolQtyDM", "InvQtyBA", "VolQtyBA"
                    If _IsCalculating = True Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcM(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Date1"
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If

                Case "Date2"
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub
#End Region

#Region "Combo"
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Each combo fills its name text box with column 1 of the selected row.
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub
    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub
    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
    End Sub
#End Region

#Region "Menu"
    Private Sub mnuDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        ' Passes the F table with its InvQty column to JS_sDelZero.
        JS_sDelZero(_dtF, "InvQty")
    End Sub

    Private Sub MenuAdd()
        Dim oCus As New ContextMenuStrip
        Dim oItem As ToolStripMenuItem
        ' Builds three menu items, each with a distinct Tag, and wires them all to the same
        ' mnu_Click handler.
        For i As Integer = 1 To 3
            oItem = New ToolStripMenuItem
            Select Case i
                Case 1 'Check OnHand
                    oItem.Image = My.Resources.Add
                    oItem.Text = "Kiểm tra số dư tồn kho"
                    oItem.Tag = "IVB"
                Case 2 'Check Norm
                    oItem.Image = My.Resources.Tag
                    oItem.Text = "Kiểm tra Định mức"
                    oItem.Tag = "PNC"
                Case 3 'View Norm
                    oItem.Image = My.Resources.Tag
                    oItem.Text = "Mở xem Định mức"
                    oItem.Tag = "PNO"
            End Select
            AddHandler oItem.Click, AddressOf mnu_Click
            oCus.Items.Add(oItem)
        Next
        ' Attaches the finished menu to dgvF and then sets its IsUsedID to False.
        dgvF.Menu(oCus)
        dgvF.IsUsedID = False
    End Sub
#End Region

End Class
