Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Partial Public Class IV_frmIEInventory
    Inherits JS_Form

#Region "Tính toán số lượng và đơn giá"
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, ""))
        End With
    End Function

    ''' <summary>
    ''' Derives a unit cost from CostAmt for the column named, or for both columns when given
    ''' "CostAmt". A zero quantity gives a unit cost of 0 instead of dividing. Example for
    ''' "InvCost": CostAmt 120 and VolQty 40 give VolCost 3.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    .Item("VolCost", _iRow).Value = If(.Item("VolQty", _iRow).Value <> 0, .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value, 0)
                Case "VolCost"
                    .Item("InvCost", _iRow).Value = If(.Item("InvQty", _iRow).Value <> 0, .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value, 0)
                Case "CostAmt"
                    UnitCalc("InvCost", _iRow)
                    UnitCalc("VolCost", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Works out the amount from the edited unit cost, then derives the other unit cost from that
    ''' amount. Example: InvQty 10 and InvCost 12 give CostAmt 120; with VolQty 40, UnitCalc then
    ''' sets VolCost to 3. An edited CostAmt leaves the amount as typed and derives both unit costs.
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
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        ' Exits when Status is 1 or less, or for header cells.
        If Status <= 1 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            ' The LocationID list is rebuilt each time the cell is entered, so it follows the
            ' StoreID of the row being edited.
            ComboCF.JS_sCFLocationList(.Columns("LocationID"), CStr(.Item("StoreID", e.RowIndex).Value), True)
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Exits when Status is 1 or less, as the other edit handlers do.
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        Dim _cbo As JS_GridColComboEx
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                ' Choosing an item copies its units, account, flags and factor from the combo's
                ' selected row into the detail line.
                Case "ItemID"
                    _cbo = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _cbo.ColValue("VolUMID")
                    .Item("PkgUMID", e.RowIndex).Value = _cbo.ColValue("PkgUMID")
                    .Item("InvAcctID", e.RowIndex).Value = _cbo.ColValue("InvAcctID")
                    .Item("iItem", e.RowIndex).Value = _cbo.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _cbo.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _cbo.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _cbo.ColValue("Factor")
                    ' Factor stays editable only when the item's factor is not fixed and its two
                    ' units differ.
                    .Item("Factor", e.RowIndex).ReadOnly = CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUM(e.RowIndex)
                    ' The item's own StoreID is used only when the profile's StoreID1 is empty.
                    If cmbProfileID.ColValue("StoreID1") = "" Then .Item("StoreID", e.RowIndex).Value = _cbo.ColValue("StoreID")
                Case "ColorID"
                    _cbo = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("IsDimension", e.RowIndex).Value = _cbo.ColValue("IsDimension")
                    .Item("Acreage", e.RowIndex).Value = _cbo.ColValue("Acreage")
                    ' For a color with dimensions, the factor is the inverse of its acreage and is
                    ' then locked. Example: Acreage 2.5 gives Factor 0.4. Acreage of 0 or less
                    ' leaves Factor unchanged.
                    If CBool(.Item("IsDimension", e.RowIndex).Value) AndAlso .Item("Acreage", e.RowIndex).Value > 0 Then
                        .Item("Factor", e.RowIndex).Value = 1 / .Item("Acreage", e.RowIndex).Value
                        .Item("Factor", e.RowIndex).ReadOnly = True
                    End If
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"
                    ' The calculations write to other columns in this list, which raises this
                    ' event again. The flag stops that nested pass, and Finally clears it even if
                    ' a calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        ' Cost and amount columns go to AmtCalc. Factor and both quantity columns
                        ' go to QtyCalc.
                        If _ColName.EndsWith("Cost") OrElse _ColName = "CostAmt" Then AmtCalc(_ColName, e.RowIndex) Else QtyCalc(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Only the last row matters here, and only once it has an ItemID. A new line is
            ' therefore appended just after the previous last line gets an item.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        ' Handles both Click and Enter. It adds a first line only when the grid is empty and
        ' BefDetail succeeds.
        If Status <= 1 OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
#End Region

#Region "Nhóm sự kiện của nút lệnh"
    ''' <summary>
    ''' BOM1 (IE) issues the materials of the chosen items, BOM2 (II) receives their scrap.
    ''' </summary>
    Private Sub btnBOM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBOM1.Click, btnBOM2.Click
        If Not BefDetail() Then Exit Sub
        Dim _frm As New ALL.AL_frmItemSelected
        If _frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The selection dialog's RowID is sent as the session ID, along with this form's TransID.
        Dim dt As DataTable = JS_fReturnDataTable("IV_spIEInventoryDetail_BOM", {"@SessionID", "@TransID"}, {_frm.RowID, TransID}, True)
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub
        ' Merges the new lines after the existing ones and ignores columns that _dtD lacks.
        _dtD.Merge(dt, False, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD
        ' The loop covers every row, so earlier lines also get the profile's AcctID1 as their
        ' offset account.
        For i As Integer = 0 To dgvDetail.RowCount - 1
            dgvDetail.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1")
            LockCell(i)
        Next
        ' Lines without an ItemID are removed only after every row has been processed.
        JS_sDelNone(_dtD, "ItemID")
    End Sub

    Private Sub btnIST_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIST.Click
        If Not BefDetail() Then Exit Sub
        With New IV_frmTransferItemIST
            .BranchID = cmbBranchID.Text
            .DateBal = cldDocumentDate.Value
            .iData = CByte(nudiData.Value)
            ' Cancelling the dialog leaves the current lines untouched.
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Replaces the whole detail table instead of merging into it.
            _dtD = JS_fReturnDataTable("IV_spStockTakingDetail_ExecIE", {"@SessionID", "@TransID"}, {.RowID, TransID}, True)
        End With
        dgvDetail.DataSource = _dtD
        For i As Integer = 0 To dgvDetail.RowCount - 1
            ' The flag is held while the row is written, so CellValueChanged skips its own
            ' recalculation for these writes.
            _IsCalculating = True
            dgvDetail.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1")
            QtyCalc("InvQty", i)
            LockCell(i)
            _IsCalculating = False
        Next
    End Sub

    ''' <summary>
    ''' Loads the material balance still held for the scanned production order.
    ''' </summary>
    Private Sub btnPMA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPMA.Click
        ' Loading is refused once nudiStatus is above zero.
        If nudiStatus.Value > 0 OrElse Not BefDetail() Then Exit Sub
        With New ALL.JS_frmBarcodeRead
            ' The barcode dialog is set to "PM", and its EntryID is passed as @PMID.
            .TransID = "PM"
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _dtD = JS_fReturnDataTable("IV_spIEInventoryDetail_PMA", {"@PMID", "@TransID"}, {.EntryID, TransID}, True)
        End With
        ' As with the IST load, the query result replaces all existing lines.
        dgvDetail.DataSource = _dtD
        For i As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            dgvDetail.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1")
            QtyCalc("InvQty", i)
            LockCell(i)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtD, "ItemID")
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' The name text comes from column 1 of the selected row.
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        ' The name is always refreshed, but iData is copied from the profile only when Status is
        ' above 1.
        If Status <= 1 Then Exit Sub
        nudiData.Value = cmbProfileID.ColValue("iData")
    End Sub

    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        txtTransporterName.Text = cmbTransporterID.ColValue("TransporterName")
        ' Driver and truck fields are filled from the transporter only when Status is above 1.
        ' Otherwise only the name is shown.
        If Status <= 1 Then Exit Sub
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiData.ValueChanged
        ' Shows the label for the current code from the "iData" system list. The two handlers
        ' below do the same with "iApp" and "iIEStatus".
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iIEStatus", nudiStatus.Value.ToString)
    End Sub
#End Region
End Class
