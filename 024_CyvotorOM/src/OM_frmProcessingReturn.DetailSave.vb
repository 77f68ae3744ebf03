' Handlers for a return-processing document form: action-bar status changes, printing, item-list
' printing, saving the two detail grids, document ID assignment, and quantity and unit-price
' recalculation. The StatusChanged handler rebuilds _Trans, which AutoID later reads, and it
' enables or disables controls for the current Status. Print and btnIVB_Click each stage rows in a
' list object keyed by the form's RowID, save it, and print from that session. SaveF and SaveM
' send every live row of _dtF or _dtM through a stored procedure under one SessionID, return False
' after showing any error, and share the same row-marking pattern. QtyCalcF and UnitCalcGC
' recompute the F grid's quantities, factor and unit prices from whichever column was edited.
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingReturn
    Inherits Cyvotor.Libs.JS_Form


    ''' <summary>
    ''' Runs on every status change and rebuilds _AP and _Trans, so AutoID always sees the
    ''' transaction settings for the current TransID. CloseButton switches the list grid and the
    ''' editing buttons in opposite directions: when it is True the list is usable and the
    ''' calculation buttons and the delete-zero menu are disabled.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New Cyvotor.Libs.JS_Trans(TransID)
        _Entry.ActionStatus = Status

        ' Statuses 2 and 3 jump to list tab 1, which Print treats as "print only the current entry
        ' in lblMRowID".
        If Status > 1 Then
            sptList.SelectedTabIndex = 1
        End If

        dgvList.Enabled = Me.CloseButton
        dgvF.AllowUserToAddRows = False
        btnCalcM.Enabled = Not Me.CloseButton
        btnPM.Enabled = Not Me.CloseButton
        btnPMID.Enabled = Not Me.CloseButton
        btnIRS.Enabled = Not Me.CloseButton
        mnuDelZero.Enabled = Not Me.CloseButton

        ' The allocation buttons are disabled only for Status 0; any other status enables them.
        btnAlloF.Enabled = IIf(Status = 0, False, True)
        btnAlloM.Enabled = IIf(Status = 0, False, True)
        ' Status 1 follows CanEdit, Status 2 always enables the button, and Status 0 or 3 disables
        ' it.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        ' This handler only ever disables txtDocumentID; nothing here re-enables it when the
        ' status changes back.
        If _Trans.IsAuto = True Then
            txtDocumentID.Enabled = False
        End If

        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Sender.Tag is read late-bound; only the "GJ" sub-item does anything, and it passes "GJ"
        ' as the menu ID instead of TransID.
        Select Case Sender.Tag
            Case "GJ"
                Print("GJ")
        End Select

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' The entries to print are staged in an AP_DocumentList under SessionID = RowID, saved, handed
    ''' to JS_PrintCZ with that session, and then deleted again.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim _DocumentList As Cyvotor.ALL.AP_DocumentList
        Dim i As Integer

        _DocumentList = New Cyvotor.ALL.AP_DocumentList
        _DocumentList.SessionID = RowID

        ' On tab 1 only the entry currently shown is printed; otherwise the entries come from the
        ' cells selected in the list grid.
        If sptList.SelectedTabIndex = 1 Then
            _DocumentList.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i = 0 To .SelectedCells.Count - 1
                    ' Only selected cells in the DocumentID column count, so a row selected only
                    ' through other columns is not printed, and each selected DocumentID cell adds
                    ' its own row's MRowID.
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        _DocumentList.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                    End If
                Next
            End With
        End If

        ' The list is saved before the print runs so the print can read it by SessionID; Del
        ' afterwards removes it.
        _DocumentList.Save()
        Dim _MenuRun As New JS_MenuRun

        With _MenuRun
            .MenuID = _PrintID
            .SessionID = _DocumentList.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With

        CZ.MenuCZ.JS_PrintCZ(_MenuRun)
        _DocumentList.Del()
    End Sub

    ''' <summary>
    ''' Prints an item list built from the M grid when detail tab 1 is active, and from the F grid
    ''' on any other tab. If the chosen grid has no rows, it returns without printing.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        Dim _ItemList As New Cyvotor.ALL.AP_ItemList
        Dim i As Integer

        Select Case sptDetail.SelectedTabIndex
            Case 1
                With dgvM
                    If .RowCount <= 0 Then
                        Exit Sub
                    End If

                    For i = 0 To .RowCount - 1
                        ' Rows with an empty item ID are skipped, which also drops any blank
                        ' placeholder row the grid may show.
                        If JS_fIsNull(.Item("MItemID", i).Value, "").Equals("") Then
                            Continue For
                        End If

                        ' The store, location and account fields are blanked and both quantities
                        ' are zeroed on every row. Only item, color and size carry through from
                        ' the grid.
                        _ItemList.InvAcctID = ""
                        _ItemList.StoreID = ""
                        _ItemList.LocationID = ""
                        _ItemList.ItemID = .Item("MItemID", i).Value
                        _ItemList.ColorID = .Item("MColorID", i).Value
                        _ItemList.ItemSize = .Item("MItemSize", i).Value
                        _ItemList.InvQty = 0
                        _ItemList.VolQty = 0
                        _ItemList.RowAdd()
                    Next
                End With
            Case Else
                With dgvF
                    If .RowCount <= 0 Then
                        Exit Sub
                    End If

                    For i = 0 To .RowCount - 1
                        If JS_fIsNull(.Item("FItemID", i).Value, "").Equals("") Then
                            Continue For
                        End If

                        _ItemList.InvAcctID = ""
                        _ItemList.StoreID = ""
                        _ItemList.LocationID = ""
                        _ItemList.ItemID = .Item("FItemID", i).Value
                        _ItemList.ColorID = .Item("FColorID", i).Value
                        _ItemList.ItemSize = .Item("FItemSize", i).Value
                        _ItemList.InvQty = 0
                        _ItemList.VolQty = 0
                        _ItemList.RowAdd()
                    Next
                End With
        End Select

        ' The session is cleared with Del before Save and then printed. This order matters if rows
        ' from an earlier click are still stored under the same RowID and iData.
        With _ItemList
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    Private Sub mnuDelZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelZero.Click
        ' Acts on the F table only, with InvQty as the column to test; the M table is left as it
        ' is.
        Subs.JS_sDelZero(_dtF, "InvQty")
    End Sub

    ''' <summary>
    ''' Writes every live row of _dtF through PM_spProductionFinishedFTmp_Save, tagged with
    ''' _SessionID and each row's position. It returns True only when no exception occurs; any error
    ''' is shown in a message box and the result stays False. The connection is disposed in Finally
    ''' on both paths.
    ''' </summary>
    Private Function SaveF(ByVal _SessionID As String) As Boolean

        Dim _mSqlUpd As New SqlClient.SqlCommand
        Dim _mSqlIns As New SqlClient.SqlCommand
        Dim _mCnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim _mDa As New SqlClient.SqlDataAdapter
        Dim _dtChange As DataTable
        Dim i As Integer

        SaveF = False
        Try
            ' Pushes a pending cell edit into _dtF before the rows are read, so the value still
            ' being typed is saved.
            dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i = 0 To _dtF.Rows.Count - 1
                If _dtF.Rows(i).RowState <> DataRowState.Deleted Then
                    ' SetAdded is valid only on Unchanged rows, hence the check. Modified rows
                    ' stay Modified and still reach the same procedure, because UpdateCommand is
                    ' the insert command.
                    If _dtF.Rows(i).RowState = DataRowState.Unchanged Then
                        _dtF.Rows(i).SetAdded()
                    End If

                    ' iRow is the index in _dtF, including deleted rows. For example, with row 1
                    ' deleted, the remaining rows are saved with iRow 0 and 2, so positions can
                    ' have gaps.
                    _dtF.Rows(i).Item("iRow") = i
                    _dtF.Rows(i).EndEdit()
                End If
            Next

            If _mCnn.State <> ConnectionState.Open Then
                _mCnn.Open()
            End If

            With _mDa
                .InsertCommand = _mSqlIns

                With .InsertCommand
                    .Connection = _mCnn
                    ' A timeout of 0 lets the procedure run without a time limit.
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()

                    .CommandText = "PM_spProductionFinishedFTmp_Save"
                    ' Each parameter reads its value from the named source column of each row;
                    ' @SRowID takes the table's RowID column.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                    .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                    .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                    .Parameters.Add("@FItemID", SqlDbType.VarChar, 30, "FItemID")
                    .Parameters.Add("@FColorID", SqlDbType.VarChar, 30, "FColorID")
                    .Parameters.Add("@FItemSize", SqlDbType.Int, 20, "FItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                    .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                    .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                    .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                    .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                    .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")
                    .Parameters.Add("@VATID", SqlDbType.VarChar, 30, "VATID")
                    .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                    .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                    .Parameters.Add("@ExpAcctID", SqlDbType.VarChar, 30, "ExpAcctID")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                    .Parameters.Add("@OffAcctID", SqlDbType.VarChar, 30, "OffAcctID")
                    .Parameters.Add("@IsScrap", SqlDbType.Bit, 20, "IsScrap")
                    .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                    ' @SessionID has a fixed value rather than a source column, so every row sent
                    ' carries the same session.
                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With

                ' Added and Modified rows both go through the same save procedure.
                .UpdateCommand = .InsertCommand
                ' GetChanges returns Nothing when no row is added or modified, and then nothing is
                ' sent. It also returns a copy, so the adapter's AcceptChanges affects the copy
                ' and leaves _dtF's row states unchanged.
                _dtChange = _dtF.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If _dtChange Is Nothing = False Then
                    .Update(_dtChange)
                End If
            End With

            SaveF = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _mCnn.Dispose()

        End Try
    End Function

    Private Function SaveM(ByVal _SessionID As String) As Boolean

        Dim _mSqlUpd As New SqlClient.SqlCommand
        Dim _mSqlIns As New SqlClient.SqlCommand
        Dim _mCnn As New SqlClient.SqlConnection(Cyvotor.Libs.Common.AP_Code.CNN)
        Dim _mDa As New SqlClient.SqlDataAdapter
        Dim _dtChange As DataTable
        Dim i As Integer

        SaveM = False
        Try
            dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i = 0 To _dtM.Rows.Count - 1
                If _dtM.Rows(i).RowState <> DataRowState.Deleted Then
                    If _dtM.Rows(i).RowState = DataRowState.Unchanged Then
                        _dtM.Rows(i).SetAdded()
                    End If

                    ' As in SaveF, iRow counts deleted rows, so the saved positions match _dtM's
                    ' indexes.
                    _dtM.Rows(i).Item("iRow") = i
                    _dtM.Rows(i).EndEdit()
                End If
            Next

            If _mCnn.State <> ConnectionState.Open Then
                _mCnn.Open()
            End If

            With _mDa
                .InsertCommand = _mSqlIns

                With .InsertCommand
                    .Connection = _mCnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()

                    .CommandText = "PM_spProductionFinishedMTmp_Save"
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                    .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                    .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                    .Parameters.Add("@PFFRowID", SqlDbType.VarChar, 50, "PFFRowID")
                    .Parameters.Add("@MItemID", SqlDbType.VarChar, 30, "MItemID")
                    .Parameters.Add("@MColorID", SqlDbType.VarChar, 30, "MColorID")
                    .Parameters.Add("@MItemSize", SqlDbType.Int, 20, "MItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                    .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                    .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                    .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                    .Parameters.Add("@OffAcctID", SqlDbType.VarChar, 30, "OffAcctID")
                    .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With

                .UpdateCommand = .InsertCommand
                _dtChange = _dtM.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If _dtChange Is Nothing = False Then
                    .Update(_dtChange)
                End If
            End With

            SaveM = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _mCnn.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' When Status is 1, opens the ID-change dialog with both the old and new IDs prefilled and
    ''' takes the new ID only on OK. Otherwise it calls AutoID and ignores its result.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New Cyvotor.ALL.JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when validation or ID generation fails. For non-automatic transactions it only
    ''' checks txtDocumentID, where a True from JS_fErrorPro means an error. It relies on _Trans
    ''' having been set by the StatusChanged handler.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _Auto As Cyvotor.Libs.JS_Automatic
        Dim _Ok As Boolean = True

        If _Trans.IsAuto = False Then
            If JS_fErrorPro(txtDocumentID, Status, "") = True Then
                Return False
            Else
                Return True
            End If
        Else
            ' At Status 3 an automatic ID is neither regenerated nor validated.
            If Status = 3 Then
                Return True
            Else
                ' An object must be chosen before generation, because cmbObjectID.Text feeds the
                ' ID request.
                If JS_fErrorPro(cmbObjectID, Status, "") = True Then
                    Return False
                End If

                _Auto = New Cyvotor.Libs.JS_Automatic

                With _Auto
                    .BranchID = cmbBranchID.Text
                    .iData = nudiData.Value
                    .TransID = TransID
                    .ObjectID = cmbObjectID.Text
                    .TransDate = cldDocumentDate.Value

                    ' On success the generated ID goes to Text and AutomaticText to Tag. On
                    ' failure both are cleared, so no stale ID remains.
                    If .CreateID = True Then
                        txtDocumentID.Text = .DocumentID
                        txtDocumentID.Tag = .AutomaticText
                    Else
                        txtDocumentID.Text = ""
                        txtDocumentID.Tag = ""
                        _Ok = False
                    End If
                End With
            End If
        End If

        Return _Ok
    End Function

    ''' <summary>
    ''' Recomputes the F row after _ColName was edited. An edit to InvQty or Factor derives VolQty,
    ''' and an edit to VolQty derives InvQty or Factor. Prices are then updated through AmtCalcGC
    ''' and AmtCalcC.
    ''' </summary>
    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            ' An InvQty edit, or any edit while InvQty is 0, resets Factor from the item's unit
            ' conversion. A Factor typed while InvQty is 0 is therefore overwritten.
            If _ColName.Equals("InvQty") = True OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("FItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If

            Select Case _ColName
                Case "InvQty", "Factor"
                    ' VolQty is InvQty times Factor, rounded for the volume unit; for example,
                    ' InvQty 5 and Factor 12 give 60 before rounding.
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, (.Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value))

                Case "VolQty"
                    ' When both units are the same, the quantities are copied and Factor is forced
                    ' to 1.
                    If IsSameUMF(_iRow) = True Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' With a fixed factor, InvQty is derived from VolQty and a zero Factor
                        ' yields InvQty 0. Otherwise an existing InvQty keeps its value and Factor
                        ' is recomputed instead, for example VolQty 60 over InvQty 4 gives Factor
                        ' 15.
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, (.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                            End If
                        Else
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, (.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
            AmtCalcGC("InvUnit", _iRow)
            AmtCalcC("InvCost", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Derives unit prices from BaseAmtBefVAT: the case names the column that was edited, and the
    ''' other unit price is recomputed. For example, BaseAmtBefVAT 120 with VolQty 60 gives VolUnit
    ''' 2, and with InvQty 5 gives InvUnit 24; a zero quantity gives a price of 0.
    ''' </summary>
    Private Sub UnitCalcGC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvUnit"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolUnit", _iRow).Value = 0
                    End If
                Case "VolUnit"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
                ' A change to the base amount recomputes both unit prices through the two cases
                ' above.
                Case "BaseAmtBefVAT"
                    UnitCalcGC("InvUnit", _iRow)
                    UnitCalcGC("VolUnit", _iRow)
            End Select
        End With
    End Sub

End Class
