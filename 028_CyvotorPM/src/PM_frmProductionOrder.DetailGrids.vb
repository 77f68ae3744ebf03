' Keeps the four detail grids of the production order form (dgvF, dgvS, dgvM, dgvJ) consistent
' while the user edits them. Picking an item copies that item's lookup columns into the row.
' Quantity or factor edits go to a per-grid QtyCalc routine, guarded by the shared _IsCalculating
' flag. Date1/Date2 pairs are adjusted so the start never falls after the end. All editing
' handlers do nothing while Status is 1 or less, and dgvF and dgvS add a blank row when an empty
' grid is entered or the last row gets an item.
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs

Partial Public Class PM_frmProductionOrder
    Inherits Cyvotor.Libs.JS_Form

#Region "dgvF"
    ''' <summary>
    ''' Dispatches on the name of the changed column: FItemID fills the row from the chosen item,
    ''' Factor/InvQty/VolQty/ScrapPer run QtyCalcF, and Date1/Date2 keep the row's date range
    ''' ordered.
    ''' </summary>
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        ' A negative column index means the row header, which has no entry in Columns, so it must
        ' be rejected before the column lookup below.
        If e.ColumnIndex < 0 Then Return
        If Status <= 1 Then Return
        With dgvF
            If CType(dgvF, DataGridView).CurrentCell Is Nothing Then Return
            Dim mControlName As String = CType(dgvF, DataGridView).Columns(e.ColumnIndex).Name
            Select Case mControlName
                Case "FItemID"
                    Dim cc As JS_GridColComboEx = CType(dgvF, DataGridView).Columns(e.ColumnIndex)
                    ' A negative SelectedIndex means the cell value matched no entry in the
                    ' combo's list, so there is no lookup row to copy from and the row is left as
                    ' it is.
                    If cc.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cc.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cc.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cc.ColValue("VolUMID")
                    ' The item's own store is used only when the profile has no StoreID1;
                    ' otherwise the profile store that DataAddRowF put into the row is kept.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = cc.ColValue("StoreID")
                    .Item("iItem", e.RowIndex).Value = cc.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cc.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cc.ColValue("IsSize")

                    .Item("IsFixedFactor", e.RowIndex).Value = cc.ColValue("IsFixedFactor")

                    ' An iFGood of 3 flags the row as scrap (IsScrap = 1) as soon as the item is
                    ' chosen.
                    If (cc.ColValue("iFGood") = 3) Then
                        .Item("IsScrap", e.RowIndex).Value = 1
                        _IsFChange = False
                    End If

                    .Item("Factor", e.RowIndex).Value = cc.ColValue("Factor")
                    ' Factor is written first and then locked when the item has a fixed factor or
                    ' IsSameUMF returns True for this row, so the item's factor is still filled in
                    ' even when the user may not change it.
                    .Item("Factor", e.RowIndex).ReadOnly = If(CType(.Item("IsFixedFactor", e.RowIndex).Value, Boolean) OrElse IsSameUMF(e.RowIndex), True, False)

                ' The flag is set before QtyCalcF runs, so any CellValueChanged raised by the
                ' cells QtyCalcF writes exits at once. Only the cell the user edited drives the
                ' calculation, and the handler cannot recurse.
                Case "Factor", "InvQty", "VolQty", "ScrapPer"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcF(mControlName, e.RowIndex)
                        _IsFChange = True
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Date1"
                    ' DateDiff by day from Date1 to Date2 is negative when the end is earlier than
                    ' the start. For example, Date1 on the 10th and Date2 on the 8th gives -2, so
                    ' Date2 is moved to the 10th.
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    ' Editing Date2 to before Date1 pulls Date1 back to the new Date2, so the
                    ' value just edited always wins.
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub
    Private Sub dgvF_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserAddedRow
        _IsFChange = True
    End Sub
    ''' <summary>
    ''' Rows whose iLock is above zero cannot be deleted; cancelling here keeps both the grid row
    ''' and its bound data.
    ''' </summary>
    Private Sub dgvF_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvF.UserDeletingRow
        With dgvF
            If .Item("iLock", e.Row.Index).Value > 0 Then e.Cancel = True
        End With
    End Sub
    Private Sub dgvF_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserDeletedRow
        _IsFChange = True
    End Sub

    ''' <summary>
    ''' Once any cell in the last row validates and that row has an FItemID, a new blank row is
    ''' appended. With three rows, only validations in row index 2 get past the first check.
    ''' </summary>
    Private Sub dgvF_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValidated
        If Status <= 1 Then Return
        With dgvF
            If e.RowIndex < .RowCount - 1 Then Return
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Return
            DataAddRowF()
        End With
    End Sub

    ''' <summary>
    ''' Click and Enter both seed an empty grid with its first row, but only when BefDetail returns
    ''' True; once the grid has any row they do nothing.
    ''' </summary>
    Private Sub dgvF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Click
        If Status <= 1 Then Return
        If dgvF.RowCount >= 1 Then Return
        If BefDetail() = False Then Return
        DataAddRowF()
    End Sub
    Private Sub dgvF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Enter
        If Status <= 1 Then Return
        If dgvF.RowCount >= 1 Then Return
        If BefDetail() = False Then Return
        DataAddRowF()
    End Sub

    ''' <summary>
    ''' Appends a row to _dtF through JS_sDataAddRow, and only when _PM.IsPMNonePP is True and both
    ''' lblSOID and lblPPID are empty. Otherwise the call returns without adding anything.
    ''' </summary>
    Private Sub DataAddRowF()
        If _PM.IsPMNonePP = False Then Return
        If lblSOID.Text.Equals("") = False Then Exit Sub
        If lblPPID.Text.Equals("") = False Then Exit Sub
        JS_sDataAddRow(_dtF)

        ' The new row is taken as the last row of _dtF, which assumes JS_sDataAddRow appends at
        ' the end.
        With _dtF.Rows(_dtF.Rows.Count - 1)
            ' The link columns are set to empty strings, so the new row refers to no SO, PP or MQ
            ' row.
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("PPMRowID") = ""
            .Item("PPPRowID") = ""

            .Item("MQMRowID") = ""
            .Item("MQDRowID") = ""
            .Item("FColorID") = ""
            ' The default store comes from the profile's StoreID1; when that is empty, the FItemID
            ' handler fills in the item's store instead.
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
            ' IsScrap 0 and iGroup1 1 tag rows added here; DataAddRowS uses IsScrap 1 and iGroup1
            ' 2.
            .Item("IsScrap") = 0 : .Item("iGroup1") = 1
        End With
    End Sub

#End Region

#Region "dgvS"
    ''' <summary>
    ''' Mirrors the dgvF handler, except that there is no ScrapPer column, the calculation goes to
    ''' QtyCalcS, and _IsFChange is not set after it.
    ''' </summary>
    Private Sub dgvS_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvS.CellValueChanged
        If e.ColumnIndex < 0 Then Return
        If Status <= 1 Then Return
        With dgvS
            If CType(dgvS, DataGridView).CurrentCell Is Nothing Then Return
            Dim mControlName As String = CType(dgvS, DataGridView).Columns(e.ColumnIndex).Name
            Select Case mControlName
                Case "FItemID"
                    Dim cc As JS_GridColComboEx = CType(dgvS, DataGridView).Columns(e.ColumnIndex)
                    If cc.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cc.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cc.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cc.ColValue("VolUMID")
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = cc.ColValue("StoreID")
                    .Item("iItem", e.RowIndex).Value = cc.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cc.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cc.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = cc.ColValue("IsFixedFactor")

                    If (cc.ColValue("iFGood") = 3) Then
                        .Item("IsScrap", e.RowIndex).Value = 1
                        _IsFChange = False
                    End If

                    .Item("Factor", e.RowIndex).Value = cc.ColValue("Factor")
                    ' Same locking rule as dgvF, with IsSameUMS doing the row check.
                    .Item("Factor", e.RowIndex).ReadOnly = If(CType(.Item("IsFixedFactor", e.RowIndex).Value, Boolean) OrElse IsSameUMS(e.RowIndex), True, False)

                ' Same re-entry guard as dgvF; values written by QtyCalcS do not restart the
                ' calculation.
                Case "Factor", "InvQty", "VolQty"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcS(mControlName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Date1"
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Same last-row auto-append rule as dgvF, driven by DataAddRowS.
    ''' </summary>
    Private Sub dgvS_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvS.CellValidated
        If Status <= 1 Then Return
        With dgvS
            If e.RowIndex < .RowCount - 1 Then Return
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Return
            DataAddRowS()
        End With
    End Sub
    ''' <summary>
    ''' Seeds an empty dgvS with one row on click, subject to BefDetail.
    ''' </summary>
    Private Sub dgvS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvS.Click
        If Status <= 1 Then Return
        If dgvS.RowCount >= 1 Then Return
        If BefDetail() = False Then Return
        DataAddRowS()
    End Sub
    Private Sub dgvS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvS.Enter
        If Status <= 1 Then Return
        If dgvS.RowCount >= 1 Then Return
        If BefDetail() = False Then Return
        DataAddRowS()
    End Sub
    ''' <summary>
    ''' Like DataAddRowF but without the IsPMNonePP check; the new row is tagged IsScrap 1 and
    ''' iGroup1 2.
    ''' </summary>
    Private Sub DataAddRowS()
        If lblSOID.Text.Equals("") = False Then Exit Sub
        If lblPPID.Text.Equals("") = False Then Exit Sub
        JS_sDataAddRow(_dtF)
        With _dtF.Rows(_dtF.Rows.Count - 1)
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("PPMRowID") = ""
            .Item("PPPRowID") = ""

            .Item("MQMRowID") = ""
            .Item("MQDRowID") = ""
            .Item("FColorID") = ""
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
            .Item("IsScrap") = 1 : .Item("iGroup1") = 2
        End With
    End Sub

#End Region

#Region "dgvM"
    ''' <summary>
    ''' Handles dgvM edits keyed on MItemID instead of FItemID, with calculations going to QtyCalcM;
    ''' the date handling matches the other grids.
    ''' </summary>
    Private Sub dgvM_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValueChanged
        If e.ColumnIndex < 0 Then Return
        If Status <= 1 Then Return
        With dgvM
            If CType(dgvM, DataGridView).CurrentCell Is Nothing Then Return
            Dim mControlName As String = CType(dgvM, DataGridView).Columns(e.ColumnIndex).Name
            Select Case mControlName
                Case "MItemID"
                    Dim cc As JS_GridColComboEx = CType(dgvM, DataGridView).Columns(e.ColumnIndex)
                    ' An entry that does not match the list leaves the row untouched, as in dgvF.
                    If cc.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cc.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cc.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cc.ColValue("VolUMID")
                    .Item("iItem", e.RowIndex).Value = cc.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cc.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cc.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = cc.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = cc.ColValue("Factor")
                    ' Factor is locked when the item's factor is fixed or IsSameUMM returns True
                    ' for the row.
                    .Item("Factor", e.RowIndex).ReadOnly = If(CType(.Item("IsFixedFactor", e.RowIndex).Value, Boolean) OrElse IsSameUMM(e.RowIndex), True, False)
                    If cmbProfileID.ColValue("StoreID2").Equals("") = False Then .Item("StoreID", e.RowIndex).Value = cc.ColValue("StoreID")
                Case "Factor", "InvQty", "VolQty"
                    ' The shared _IsCalculating flag also blocks events raised by QtyCalcM's own
                    ' writes.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcM(mControlName, e.RowIndex)
                        _IsFChange = False
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Date1"
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub
#End Region

#Region "dgvJ"
    ''' <summary>
    ''' dgvJ has no item column; edits to InvQty, InvUnit or Amount run QtyCalcJ under the same
    ''' re-entry guard, and the date pair is kept ordered.
    ''' </summary>
    Private Sub dgvJ_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJ.CellValueChanged
        If e.ColumnIndex < 0 Then Return
        If Status <= 1 Then Return
        With dgvJ
            If CType(dgvJ, DataGridView).CurrentCell Is Nothing Then Return
            Dim mControlName As String = CType(dgvJ, DataGridView).Columns(e.ColumnIndex).Name
            Select Case mControlName

                Case "InvQty", "InvUnit", "Amount"
                    ' Because _IsCalculating is shared by all four grids, a calculation running in
                    ' one grid also suppresses recalculation triggered in this one.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcJ(mControlName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
                Case "Date1"
                    ' When Date1 moves past Date2, Date2 is set equal to Date1, so the range is
                    ' one day long rather than negative.
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    If DateDiff(DateInterval.Day, CType(.Item("Date1", e.RowIndex).Value, Date), CType(.Item("Date2", e.RowIndex).Value, Date)) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If

            End Select
        End With
    End Sub
#End Region

End Class
