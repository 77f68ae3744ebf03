' Handles the detail grids of the processing-order form and the header combos that feed them. Each
' grid's CellValueChanged copies item defaults from the chosen combo row, then sends quantity,
' amount and VAT edits to the matching calc helper, with the shared _IsCalculating flag blocking
' re-entry. Click, Enter and CellValidated append blank rows through DataAddRowF or DataAddRowS;
' both write to _dtF, the first with IsScrap 0 and the second with IsScrap 1. _IsFChange is raised
' by quantity edits, additions and deletions in dgvF. The header handlers fill display text boxes
' and the defaults that new rows read.
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingOrder
    Inherits Cyvotor.Libs.JS_Form

#Region "Grid Forbom"

    ''' <summary>
    ''' Reacts to edits in dgvF, and only in an editable status. A negative column index means a
    ''' header change, and the CurrentCell check skips changes made while the grid has no current
    ''' cell.
    ''' </summary>
    Private Sub dgvF_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvF
            If .CurrentCell Is Nothing Then Exit Sub
            Dim sColName As String = .Columns(e.ColumnIndex).Name
            Select Case sColName
                Case "FItemID"
                    ' The combo column exposes the picked item's row, so each ColValue below reads
                    ' a field of that item and writes it into the same grid row.
                    Dim mCol As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    If mCol.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = mCol.ColValue("ItemName")
                    'Unit
                    .Item("InvUMID", e.RowIndex).Value = mCol.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = mCol.ColValue("VolUMID")
                    ' The item's own store is used only when the profile gives no default store,
                    ' so a profile default set by DataAddRowF is never overwritten.
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = mCol.ColValue("StoreID")
                    .Item("iItem", e.RowIndex).Value = mCol.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = mCol.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = mCol.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = mCol.ColValue("IsFixedFactor")
                    ' An item whose iFGood equals EnumProdOMGoods.Cover is forced into a scrap
                    ' row.
                    If mCol.ColValue("iFGood") = EnumProdOMGoods.Cover Then
                        .Item("IsScrap", e.RowIndex).Value = 1
                        _IsFChange = False
                    End If
                    .Item("Factor", e.RowIndex).Value = mCol.ColValue("Factor")
                    ' Factor becomes editable only when the item has no fixed factor and IsSameUMF
                    ' reports different units for the row; in every other case it is read-only.
                    .Item("Factor", e.RowIndex).ReadOnly = Not (Not CBool(.Item("IsFixedFactor", e.RowIndex).Value) AndAlso Not IsSameUMF(e.RowIndex))
                    .Item("VATID", e.RowIndex).Value = mCol.ColValue("InVATID")
                Case "Factor", "InvQty", "VolQty", "ScrapPer",
                    "InvUnit", "VolUnit", "VATID", "BaseAmtBefVAT", "BaseAmtVAT"
                    ' The calc helpers may write other cells of the row, which would raise this
                    ' event again; the flag stops that nesting, and Finally clears it even if a
                    ' helper throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case sColName
                            Case "Factor", "InvQty", "VolQty", "ScrapPer"
                                QtyCalcF(sColName, e.RowIndex)
                                ' Only quantity-side edits mark the grid as changed here; amount
                                ' and VAT edits leave _IsFChange as it is.
                                _IsFChange = True
                            Case "InvUnit", "VolUnit", "BaseAmtBefVAT"
                                AmtCalcF(sColName, e.RowIndex)
                            Case "VATID", "BaseAmtVAT"
                                VATCalcF(sColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try

                Case "Date1"
                    ' DateDiff is negative when Date2 falls before Date1. For example, Date1 on
                    ' the 10th and Date2 on the 8th gives -2, so Date2 is moved up to the 10th,
                    ' keeping Date1 no later than Date2.
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    ' Same rule from the other side: moving Date2 before Date1 pulls Date1 back to
                    ' match Date2.
                    If DateDiff(DateInterval.Day, .Item("Date1", e.RowIndex).Value, .Item("Date2", e.RowIndex).Value) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If
            End Select
        End With
    End Sub
    Private Sub dgvF_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvF.UserAddedRow
        _IsFChange = True
    End Sub
    ''' <summary>
    ''' Rows with an iLock value above zero cannot be deleted by the user.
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
    ''' Editing the last row with an item filled in appends a new blank row, so one empty row stays
    ''' ready at the bottom. A null FItemID is read as an empty string and adds nothing.
    ''' </summary>
    Private Sub dgvF_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvF.CellValidated
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvF
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            DataAddRowF()
        End With
    End Sub
    ''' <summary>
    ''' Clicking an empty grid seeds its first row, but only after BefDetail returns True.
    ''' </summary>
    Private Sub dgvF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Click
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvF.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowF()
    End Sub
    ''' <summary>
    ''' Entering an empty grid seeds its first row, with the same status and BefDetail checks as the
    ''' click handler.
    ''' </summary>
    Private Sub dgvF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvF.Enter
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvF.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowF()
    End Sub
    ''' <summary>
    ''' Adds a row only when _OM.IsOMNonePP is set and lblSOID is empty. The six link IDs are
    ''' cleared to empty strings rather than left null, the store comes from the profile's StoreID1,
    ''' and the row is marked as non-scrap.
    ''' </summary>
    Private Sub DataAddRowF()
        If Not _OM.IsOMNonePP Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        JS_sDataAddRow(_dtF)
        With _dtF.Rows(_dtF.Rows.Count - 1)
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("PPMRowID") = ""
            .Item("PPPRowID") = ""
            .Item("MQMRowID") = ""
            .Item("MQDRowID") = ""
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
            .Item("IsScrap") = 0
        End With
    End Sub

#End Region

#Region "Grid Scrap"

    ''' <summary>
    ''' Mirrors dgvF_CellValueChanged for dgvS. It also prices the row through OMPrice whenever the
    ''' item, color or size changes, and it has no ScrapPer column.
    ''' </summary>
    Private Sub dgvS_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvS.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvS
            If .CurrentCell Is Nothing Then Exit Sub
            Dim sColName As String = .Columns(e.ColumnIndex).Name
            Select Case sColName
                Case "FItemID"
                    Dim mCol As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    If mCol.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = mCol.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = mCol.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = mCol.ColValue("VolUMID")
                    If cmbProfileID.ColValue("StoreID1").Equals("") Then .Item("StoreID", e.RowIndex).Value = mCol.ColValue("StoreID")
                    .Item("iItem", e.RowIndex).Value = mCol.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = mCol.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = mCol.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = mCol.ColValue("IsFixedFactor")
                    If mCol.ColValue("iFGood") = EnumProdOMGoods.Cover Then
                        .Item("IsScrap", e.RowIndex).Value = 1
                        _IsFChange = False
                    End If
                    .Item("Factor", e.RowIndex).Value = mCol.ColValue("Factor")
                    ' Uses IsSameUMS instead of IsSameUMF; otherwise the read-only rule matches
                    ' the one in dgvF.
                    .Item("Factor", e.RowIndex).ReadOnly = Not (Not CBool(.Item("IsFixedFactor", e.RowIndex).Value) AndAlso Not IsSameUMS(e.RowIndex))
                    .Item("VATID", e.RowIndex).Value = mCol.ColValue("InVATID")
                    OMPrice(e.RowIndex)
                ' Color and size can change the price, so the row is re-priced without recopying
                ' the item defaults.
                Case "ColorID", "ItemSize"
                    OMPrice(e.RowIndex)
                Case "Factor", "InvQty", "VolQty",
                    "InvUnit", "VolUnit", "VATID", "BaseAmtBefVAT", "BaseAmtVAT"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case sColName
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalcS(sColName, e.RowIndex)
                            Case "InvUnit", "VolUnit", "BaseAmtBefVAT"
                                AmtCalcS(sColName, e.RowIndex)
                            Case "VATID", "BaseAmtVAT"
                                VATCalcS(sColName, e.RowIndex)
                        End Select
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
    ''' <summary>
    ''' Keeps one blank row at the bottom of dgvS, using the same last-row and filled-item test as
    ''' dgvF.
    ''' </summary>
    Private Sub dgvS_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvS.CellValidated
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvS
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("FItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            DataAddRowS()
        End With
    End Sub
    Private Sub dgvS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvS.Click
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvS.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowS()
    End Sub
    Private Sub dgvS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvS.Enter
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvS.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRowS()
    End Sub
    ''' <summary>
    ''' Unlike DataAddRowF, this does not check _OM.IsOMNonePP. It appends to _dtF with the same
    ''' cleared link IDs and default store, and sets IsScrap to 1.
    ''' </summary>
    Private Sub DataAddRowS()
        If Not lblSOID.Text.Equals("") Then Exit Sub
        JS_sDataAddRow(_dtF)
        With _dtF.Rows(_dtF.Rows.Count - 1)
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("PPMRowID") = ""
            .Item("PPPRowID") = ""
            .Item("MQMRowID") = ""
            .Item("MQDRowID") = ""
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
            .Item("IsScrap") = 1
        End With
    End Sub

#End Region

#Region "Grid Raw"

    ''' <summary>
    ''' Only quantity columns react in dgvM. They go through QtyCalcM under the same re-entry guard,
    ''' and _IsFChange is cleared afterwards.
    ''' </summary>
    Private Sub dgvM_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvM
            If .CurrentCell Is Nothing Then Exit Sub
            Dim sColName As String = .Columns(e.ColumnIndex).Name
            Select Case sColName
                Case "Factor", "InvQty", "VolQty"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalcM(sColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
                    _IsFChange = False
            End Select
        End With
    End Sub

#End Region

    ''' <summary>
    ''' A non-empty DevAddress from JS_Signer takes priority over the branch address, and only then
    ''' is the receiver also filled. Otherwise the receiver box is left untouched.
    ''' </summary>
    Private Sub cmbBranchID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBranchID.SelectedIndexChanged
        If Status <= JS_eStatus.View Then Exit Sub
        Dim JS As New JS_Signer
        If JS.DevAddress.Equals("") Then
            txtDevAddress.Text = cmbBranchID.ColValue("BranchAddress")
        Else
            txtDevAddress.Text = JS.DevAddress
            txtDevReceiver.Text = JS.Receiver
        End If
    End Sub
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Column 1 of the combo's selected row provides the display name.
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        ' The name is looked up in the "iApp" system list, using the spinner value as a string
        ' key.
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' The profile name is shown in every status, but the allow-below-zero flag is copied from
        ' IsCheck1 only while editing.
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= JS_eStatus.View Then Exit Sub
        chkIsAllowLessZero.Checked = cmbProfileID.ColValue("IsCheck1")
    End Sub

End Class
