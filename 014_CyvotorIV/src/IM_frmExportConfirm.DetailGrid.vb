' Backs the detail grid of an import/export confirmation form: quantity and factor editing, lot
' and location picking, loading a detail set from the database and saving it back. Edits to
' Factor, InvQty or VolQty go from CellValueChanged into QtyCalc, with _IsCalculating blocking the
' re-entry its own writes would cause. LoadBC replaces _dtD and rebinds the grid and grid bar.
' SaveDetail sends each non-deleted row of _dtD through one stored procedure tagged with RowID as
' the session. The grid handlers return early while Status is 1 or less.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Partial Public Class IM_frmExportConfirm
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Returns True once the adapter has run; any exception is shown to the user and the function
    ''' falls through to the Boolean default, False. The connection is disposed in every case.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Try
            ' Commits the cell still being edited so its value is in _dtD before row states are
            ' read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For _i As Int32 = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(_i).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so GetChanges picks them up. As a result every
                ' non-deleted row is resent, not only the edited ones.
                If _dtD.Rows(_i).RowState = DataRowState.Unchanged Then _dtD.Rows(_i).SetAdded()
                ' The index counts deleted rows too, so saved iRow values can have gaps: with row
                ' 1 deleted, rows 0 and 2 are sent as 0 and 2.
                _dtD.Rows(_i)("iRow") = _i
                _dtD.Rows(_i).EndEdit()
            Next
            If cnn.State <> ConnectionState.Open Then cnn.Open()

            With da
                .InsertCommand = cmd
                With .InsertCommand
                    .Connection = cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "IV_spIEConfirmDetailTmp_Save"
                    .Parameters.Add("@IVRowID", SqlDbType.VarChar, 50, "IVRowID")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 50, "InvAcctID")
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 50, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 50, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 50, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 50, "LocationID")
                    .Parameters.Add("@LotID", SqlDbType.VarChar, 50, "LotID")
                    .Parameters.Add("@ItemSeri", SqlDbType.VarChar, 50, "ItemSeri")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    ' IsImport and SessionID are fixed values for every row. The other parameters
                    ' take their values from the row's column named as the source column.
                    .Parameters.AddWithValue("@IsImport", _IsImport)
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                ' Modified rows go through the same procedure as Added ones. Deleted rows are
                ' filtered out below, so no delete command is needed.
                .UpdateCommand = .InsertCommand
                Dim dtChanged As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                ' GetChanges returns Nothing when no row matches, for example on an empty table.
                ' Update then runs on that table, not on _dtD itself.
                If dtChanged IsNot Nothing Then .Update(dtChanged)
            End With
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Keeps VolQty = InvQty × Factor for the row, depending on which column the user changed. For
    ''' example, InvQty 3 with Factor 12 gives VolQty 36, rounded for VolUMID.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Factor is reloaded from the item's unit conversion when InvQty was edited or InvQty
            ' is still zero. Otherwise a user-entered factor is kept.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When both units match, the quantities are equal and the factor is forced to
                    ' 1.
                    Dim _IsSameUM As Boolean = IsSameUM(_iRow)
                    If _IsSameUM Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' For a fixed factor, InvQty is derived from VolQty. A zero factor yields
                        ' InvQty 0 instead of a division.
                        If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = 0 _
                            Else .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        Else
                            ' For a free factor, an empty InvQty is derived from the factor.
                            ' Otherwise the factor is recomputed, e.g. VolQty 30 and InvQty 4 give
                            ' Factor 7.5.
                            If .Item("InvQty", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value) _
                            Else .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                        End If
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Opens the lot picker for the clicked ItemLot cell, only on rows flagged IsLot. The chosen
    ''' LotID and ItemLot are written back into that row.
    ''' </summary>
    Private Sub dgvDetail_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If _FormLoading Then Exit Sub
        With dgvDetail
            Select Case .Columns(e.ColumnIndex).Name
                Case "ItemLot"
                    If .Item("IsLot", e.RowIndex).Value = 0 Then Exit Select
                    ' While the picker is open _FormLoading is True, so the check above ignores
                    ' further clicks.
                    _FormLoading = True
                    Using _frmLot As New IM_frmItemLotGet
                    With _frmLot
                        .ObjectID = cmbObjectID.Text
                        .ImpDate = cldDocumentDate.Value
                        .ItemID = dgvDetail.Item("ItemID", e.RowIndex).Value
                        .StoreID = dgvDetail.Item("StoreID", e.RowIndex).Value
                        .MenuAllow = MenuAllow
                        .MenuID = MenuID
                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Dim _drG As DataRow = .RowSelected
                            ' Exit Select skips the reset below, so the flag must be cleared here
                            ' first.
                            If _drG Is Nothing Then _FormLoading = False : Exit Select
                            dgvDetail.Item("LotID", e.RowIndex).Value = _drG.Item("LotID")
                            dgvDetail.Item("ItemLot", e.RowIndex).Value = _drG.Item("ItemLot")
                        End If
                    End With
                    End Using
                    _FormLoading = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' On entering a LocationID cell, the whole column's list is refilled with the locations of
    ''' that row's StoreID.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _StoreID As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(.Columns("LocationID"), _StoreID, True)
        End With
    End Sub

    ''' <summary>
    ''' Only the three quantity columns react. The _IsCalculating flag stops QtyCalc's own cell
    ''' writes from starting another calculation.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub

        With dgvDetail
            ' Without a current cell, for example while the grid is being bound, no calculation
            ' runs.
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _KeyCol As String = .Columns(e.ColumnIndex).Name
            Select Case _KeyCol
                Case "Factor", "InvQty", "VolQty"
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _KeyCol
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalc(_KeyCol, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Compares the inventory and volume unit IDs of the row by value.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Shows the name column of the selected object beside the combo.
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiData.ValueChanged
        ' Looks up the display text for the numeric value in the iData system list.
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiStatus.ValueChanged
        ' Looks up the display text for the status value in the iIEStatus system list.
        txtiStatusName.Text = Funs.JS_fSystemListGet("iIEStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub cmbTransID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTransID.SelectedIndexChanged
        txtTransName.Text = cmbTransID.ColValue(1)
    End Sub

    Private Sub btnBC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBC.Click
        LoadBC(lblMRowID.Text, cmbTransID.Text)
    End Sub

    ''' <summary>
    ''' Replaces _dtD with a fresh query result, so unsaved grid edits are discarded. The wait
    ''' indicator covers the load.
    ''' </summary>
    Private Sub LoadBC(ByVal _MRowID As String, ByVal _TransID As String)
        JS_ActionBar1.Wait(True)
        _dtD = Data.JS_fReturnDataTable("IV_spIEConfirmDetail_BC", {"@MRowID", "@IsImport", "@TransID"}, {_MRowID, _IsImport, _TransID}, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
        JS_ActionBar1.Wait(False)
    End Sub

    Private Sub btnAllo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllo.Click
        ' Passes column names for item, color and size, together with the detail table, to the
        ' summary dialog. On OK the grid totals are recomputed.
        With New ALL.AP_frmItemSum
            .MenuAllow = MenuAllow
            .ItemID = "ItemID"
            .ItemName = "ItemName"
            .ColorID = "ColorID"
            .ItemSize = "ItemSize"
            .iStatus = 1
            .Data = _dtD
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then dgvDetail.Summary()
        End With
    End Sub

End Class
