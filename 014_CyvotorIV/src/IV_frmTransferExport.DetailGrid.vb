Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.ALL
Partial Public Class IV_frmTransferExport
    Inherits JS_Form

#Region "Tính toán số lượng và đơn giá"
    ''' <summary>
    ''' Two empty units also count as the same unit.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, ""))
        End With
    End Function

    ''' <summary>
    ''' QtyCalc keeps VolQty equal to InvQty × Factor, recomputing whichever side the edited column
    ''' did not set. JS_fQtyRound rounds each quantity by its unit. It ends with AmtCalc so CostAmt
    ''' follows the new quantity.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Dimension rows take their factor from the colour's area, set in CellValueChanged, so
            ' no unit factor is looked up here.
            If CBool(.Item("IsDimension", _iRow).Value) Then
                Select Case _ColName
                    Case "Factor"
                        ' A changed factor keeps VolQty and derives InvQty from it.
                        QtyCalc("VolQty", _iRow)
                    Case "InvQty"
                        ' For example, InvQty 4 with Factor 0.5 gives VolQty 2.
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        ' With the same unit on both sides, the quantities are equal and the
                        ' factor is 1.
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                            .Item("Factor", _iRow).Value = 1
                        ' A zero factor yields InvQty 0 instead of dividing by zero.
                        ElseIf .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            ' For example, VolQty 2 with Factor 0.5 gives InvQty 4.
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        End If
                End Select
            Else
                ' The factor is read again from the item's unit conversion when InvQty is typed or
                ' while InvQty is still 0.
                If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                    .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
                End If
                Select Case _ColName
                    Case "InvQty", "Factor"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        ' When VolQty is typed with the same unit, it is copied to InvQty and the
                        ' factor becomes 1.
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        ElseIf JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 OrElse .Item("InvQty", _iRow).Value = 0 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' Otherwise InvQty stays and the factor follows. InvQty is nonzero in
                            ' this branch, so for example VolQty 12 over InvQty 4 gives 3.
                            .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                        End If
                End Select
            End If
        End With
        ' CostAmt is recomputed from InvQty × InvCost after any quantity change.
        AmtCalc("InvCost", _iRow)
    End Sub

    ''' <summary>
    ''' UnitCalc derives the other unit cost from CostAmt, giving 0 when the dividing quantity is 0.
    ''' For example, CostAmt 100 over VolQty 4 gives VolCost 25.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    .Item("VolCost", _iRow).Value = If(.Item("VolQty", _iRow).Value <> 0, .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value, 0)
                Case "VolCost"
                    .Item("InvCost", _iRow).Value = If(.Item("InvQty", _iRow).Value <> 0, .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value, 0)
                Case "CostAmt"
                    ' A typed amount recomputes both unit costs.
                    UnitCalc("InvCost", _iRow)
                    UnitCalc("VolCost", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A typed unit cost sets CostAmt, then the other unit cost. For example, InvQty 4 at InvCost
    ''' 30 gives CostAmt 120, and with VolQty 2, VolCost 60.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalc("InvCost", _iRow)
                Case "VolCost"
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalc("VolCost", _iRow)
                Case "CostAmt"
                    UnitCalc("CostAmt", _iRow)
            End Select
        End With
    End Sub
#End Region

#Region "Nhóm sự kiện của DGV"
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        If Status <= 1 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            Select Case .Columns(e.ColumnIndex).Name
                Case "LocationID1"
                    ' The location list is rebuilt on entering the cell, because each row can
                    ' carry a different store.
                    ComboCF.JS_sCFLocationList(.Columns("LocationID1"), CStr(.Item("StoreID1", e.RowIndex).Value), True)
                Case "LocationID2"
                    ComboCF.JS_sCFLocationList(.Columns("LocationID2"), CStr(.Item("StoreID2", e.RowIndex).Value), True)
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        Dim _cbo As JS_GridColComboEx
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "ItemID"
                    ' Picking an item copies its units, account and flags into the row. Both
                    ' inventory accounts start from the item's one InvAcctID.
                    _cbo = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _cbo.ColValue("VolUMID")
                    .Item("PkgUMID", e.RowIndex).Value = _cbo.ColValue("PkgUMID")
                    .Item("InvAcctID1", e.RowIndex).Value = _cbo.ColValue("InvAcctID")
                    .Item("InvAcctID2", e.RowIndex).Value = _cbo.ColValue("InvAcctID")
                    .Item("iItem", e.RowIndex).Value = _cbo.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _cbo.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _cbo.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _cbo.ColValue("Factor")
                    ' The factor is locked when the item fixes it or when both units are the same.
                    .Item("Factor", e.RowIndex).ReadOnly = CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUM(e.RowIndex)
                    ' StoreID1 is taken from the item only when the chosen profile has no
                    ' StoreID1.
                    If cmbProfileID.ColValue("StoreID1") = "" Then .Item("StoreID1", e.RowIndex).Value = _cbo.ColValue("StoreID")
                Case "ColorID"
                    _cbo = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("IsDimension", e.RowIndex).Value = _cbo.ColValue("IsDimension")
                    .Item("Acreage", e.RowIndex).Value = _cbo.ColValue("Acreage")
                    ' A dimension colour with a positive area sets the factor to 1 / area and
                    ' locks it. For example, area 2.5 gives 0.4. A zero area leaves the factor as
                    ' it was.
                    If CBool(.Item("IsDimension", e.RowIndex).Value) AndAlso .Item("Acreage", e.RowIndex).Value > 0 Then
                        .Item("Factor", e.RowIndex).Value = 1 / .Item("Acreage", e.RowIndex).Value
                        .Item("Factor", e.RowIndex).ReadOnly = True
                    End If
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"
                    ' Each write made by QtyCalc or AmtCalc raises this event again. The flag
                    ' stops those writes from starting another calculation, and Finally clears it
                    ' even after an error.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        ' Cost columns go to AmtCalc, while quantities and the factor go to
                        ' QtyCalc.
                        If _ColName.EndsWith("Cost") OrElse _ColName = "CostAmt" Then AmtCalc(_ColName, e.RowIndex) Else QtyCalc(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only validating the last row, once it has an item, adds a new row.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        ' An empty grid gets its first row only if BefDetail accepts the header.
        If Status <= 1 OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
#End Region

#Region "Nhóm sự kiện của nút lệnh"
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        Dim _Form As New AL_frmItemSelected
        If _Form.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' Selected items are loaded only when the selection form closes with OK.
        CFILoad(_Form.RowID)
    End Sub

    ''' <summary>
    ''' Fills the next invoice number of the typed invoice form and series.
    ''' </summary>
    Private Sub btnInvValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvValue.Click
        If JS_fErrorPro(txtInvForm, 2, "") Or JS_fErrorPro(txtInvSeri, 2, "") Then Exit Sub
        ' The next number is the highest InvValue already used for this form and series, plus 1.
        ' If none exists yet, it starts at 1.
        Dim dt As DataTable = JS_fReturnDataTable("SELECT ISNULL(MAX(InvValue), 0) + 1 AS InvValue FROM IV_tblTransferItem WHERE (InvForm=@InvForm) AND (InvSeri=@InvSeri)",
                                                  {"@InvForm", "@InvSeri"}, {txtInvForm.Text, txtInvSeri.Text}, False)
        If dt.Rows.Count > 0 Then nudInvValue.Value = dt.Rows(0)("InvValue")
    End Sub

    Private Sub cmbITBranchID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbITBranchID.SelectedIndexChanged
        ' ColValue(1) is the name column of the selected branch.
        txtBranchName.Text = cmbITBranchID.ColValue(1)
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        ' While viewing, only the profile name is shown. Its defaults are copied only when adding
        ' or editing, so browsing never overwrites saved values.
        If Status <= 1 Then Exit Sub
        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        txtTransporterName.Text = cmbTransporterID.ColValue("TransporterName")
        ' The driver and truck are filled from the transporter only while adding or editing.
        If Status <= 1 Then Exit Sub
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        ' Each code box shows the list name matching its current value.
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iITStatus", nudiStatus.Value.ToString)
    End Sub
#End Region
End Class
