Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Partial Public Class IV_frmTransferImport
    Inherits JS_Form

#Region "Tính toán số lượng và đơn giá"
    ''' <summary>
    ''' Empty or null units count as equal, so two blank unit cells make a row "same unit" and skip
    ''' the factor checks in RequiredCell.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, ""))
        End With
    End Function

    ''' <summary>
    ''' Recalculates the other quantity columns of one row from the one just edited (Factor, InvQty
    ''' or VolQty), then always refreshes the cost amount through AmtCalc. It is called from the
    ''' cell-change handler and from RequiredCell.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If CBool(.Item("IsDimension", _iRow).Value) Then
                Select Case _ColName
                    ' For dimension items a new factor keeps VolQty and derives InvQty from it.
                    ' With VolQty 24 and Factor 12, InvQty becomes 2.
                    Case "Factor"
                        QtyCalc("VolQty", _iRow)
                    Case "InvQty"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                            .Item("Factor", _iRow).Value = 1
                        ' A zero factor clears InvQty instead of dividing by zero.
                        ElseIf .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        End If
                End Select
            Else
                ' For other items the unit factor is looked up again whenever InvQty is edited or
                ' InvQty is still zero. When InvQty is zero, a factor the user just typed is
                ' replaced by the looked-up value.
                If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                    .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
                End If
                Select Case _ColName
                    Case "InvQty", "Factor"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            ' With matching units, InvQty is copied from VolQty without rounding,
                            ' unlike the dimension branch.
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        ElseIf JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 OrElse .Item("InvQty", _iRow).Value = 0 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' InvQty is nonzero here because the branch above takes the zero case.
                            ' With VolQty 24 and InvQty 2, Factor becomes 12.
                            .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                        End If
                End Select
            End If
        End With
        ' Every quantity change ends here, so CostAmt and VolCost always follow the new
        ' quantities.
        AmtCalc("InvCost", _iRow)
    End Sub

    ''' <summary>
    ''' The argument names the cost that was set; the opposite unit cost is derived from CostAmt.
    ''' When the dividing quantity is 0, the derived cost is 0.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    ' With CostAmt 120 and VolQty 24, VolCost becomes 5.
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
    ''' The named cost column is the one kept. CostAmt is rebuilt from it, and then the other unit
    ''' cost is derived. With InvQty 2 and InvCost 60, CostAmt becomes 120; with VolQty 24, VolCost
    ''' becomes 5.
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

#Region "Lưu chi tiết và số chứng từ"
    ''' <summary>
    ''' Sends every live detail row to a temporary table under the current RowID session, so the
    ''' header save procedure can read the rows. Returns False and shows the error if anything
    ''' fails.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim _Value As Boolean = False
        Dim _Cnn As New SqlConnection(AP_Code.CNN)
        Dim _Adapter As New SqlDataAdapter
        Try
            ' Pushes a cell still being edited into the table so the last keystroke is saved.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For Row As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(Row).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added so that they are included in GetChanges below.
                ' This way all rows are sent, not just edited ones.
                If _dtD.Rows(Row).RowState = DataRowState.Unchanged Then _dtD.Rows(Row).SetAdded()
                ' The sequence is 1-based and counts deleted rows too, so after a deletion the
                ' numbers can have gaps.
                _dtD.Rows(Row).Item("iRow") = Row + 1
                _dtD.Rows(Row).EndEdit()
            Next
            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()
            _Adapter.InsertCommand = New SqlCommand
            With _Adapter.InsertCommand
                .Connection = _Cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spTransferItemDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@ITMRowID", SqlDbType.VarChar, 50, "ITMRowID")
                .Parameters.Add("@ITDRowID", SqlDbType.VarChar, 50, "ITDRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID1", SqlDbType.VarChar, 30, "StoreID1")
                .Parameters.Add("@StoreID2", SqlDbType.VarChar, 30, "StoreID2")
                .Parameters.Add("@LocationID1", SqlDbType.VarChar, 30, "LocationID1")
                .Parameters.Add("@LocationID2", SqlDbType.VarChar, 30, "LocationID2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                .Parameters.AddWithValue("@InvQtyExt", 0)
                .Parameters.AddWithValue("@VolQtyExt", 0)
                .Parameters.Add("@InvAcctID1", SqlDbType.VarChar, 30, "InvAcctID1")
                .Parameters.Add("@InvAcctID2", SqlDbType.VarChar, 30, "InvAcctID2")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same procedure as added ones, so both kinds land in the
            ' temporary table the same way.
            _Adapter.UpdateCommand = _Adapter.InsertCommand
            ' GetChanges returns Nothing when no row qualifies. In that case no call is made, and
            ' the method still reports success.
            Dim _Table As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _Table IsNot Nothing Then _Adapter.Update(_Table)
            _Value = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
        End Try
        Return _Value
    End Function

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In view mode the number is changed through a dialog that starts from the current number.
        ' In other modes a new number is generated and the result is ignored.
        If Status = 1 Then
            With New ALL.JS_frmEntryIDChange
                .TransID = TransID : .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' Fills or validates the document number. It returns False when the number is missing or could
    ''' not be generated, which stops SaveClick.
    ''' </summary>
    Private Function AutoID() As Boolean
        ' Without automatic numbering, the number typed by the user must pass JS_fErrorPro, which
        ' returns True on error.
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        ' In edit mode an existing document keeps its number.
        If Status = 3 Then Return True
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                ' The Tag holds the automatic text that Save passes as @AutomaticText.
                txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        ' When generation fails, the number and its tag are cleared so a stale value is not saved.
        txtDocumentID.Text = "" : txtDocumentID.Tag = ""
        Return False
    End Function
#End Region

#Region "ActionBar"
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Setup and transaction settings are reloaded on each mode change, so later checks use the
        ' current values.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.Selected
        btnTE.Enabled = Not CloseButton
        btnTEID.Enabled = Not CloseButton
        btnDelZero.Enabled = Not CloseButton
        ' Status 1 needs edit rights, Status 2 always allows it, and any other status disables it.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        btnConfirm.Enabled = CanEdit AndAlso Status = 1
        ' This handler only disables the number field; it never re-enables it.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        If Sender.Tag = "GJ" Then Print("GJ")
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Builds a temporary document list under the RowID session, prints it through the menu runner,
    ''' then deletes the list.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim _DocumentList As New ALL.AP_DocumentList
        _DocumentList.SessionID = RowID
        ' On the detail tab only the open document is printed. On the list tab, each selected cell
        ' in the DocumentID column adds that row's document.
        If SuperTabControl1.SelectedTabIndex = 1 Then
            _DocumentList.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then _DocumentList.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If
        _DocumentList.Save()

        Dim _Run As New JS_MenuRun
        With _Run
            .MenuID = _PrintID
            .SessionID = _DocumentList.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Run)
        _DocumentList.Del()
    End Sub
#End Region

#Region "Nhóm sự kiện của DGV và combo"
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        ' Location lists are refreshed only in add or edit mode.
        If Status <= 1 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            Select Case .Columns(e.ColumnIndex).Name
                Case "LocationID1"
                    ' Each location column lists only the locations of its own store: StoreID1 for
                    ' LocationID1, StoreID2 for LocationID2.
                    ComboCF.JS_sCFLocationList(.Columns("LocationID1"), CStr(.Item("StoreID1", e.RowIndex).Value), True)
                Case "LocationID2"
                    ComboCF.JS_sCFLocationList(.Columns("LocationID2"), CStr(.Item("StoreID2", e.RowIndex).Value), True)
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            ' No current cell means the change did not come from user editing, so nothing is
            ' recalculated.
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"
                    ' The calculations write into other watched columns, which raise this event
                    ' again. The flag stops that nested run, so only the user's edit drives the
                    ' calculation. Finally resets the flag even when a calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        ' InvCost, VolCost and CostAmt go to the amount calculation, and quantity
                        ' columns go to QtyCalc.
                        If _ColName.EndsWith("Cost") OrElse _ColName = "CostAmt" Then AmtCalc(_ColName, e.RowIndex) Else QtyCalc(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' The second column of the selected object row supplies the name shown.
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        ' The status description comes from the "iITStatus" list, not a list named after the
        ' field.
        txtiStatusName.Text = JS_fSystemListGet("iITStatus", nudiStatus.Value.ToString)
    End Sub
#End Region
End Class
