' Saves the selling-return detail lines through a session-scoped stored procedure and keeps each
' detail row's quantities, prices, discount, VAT, commission and cost consistent as cells are
' edited. The calculation methods form a chain: QtyCalc calls AmtCalc and CostCalc, AmtCalc ends
' in DiscCalc, DiscCalc ends in VATCalc, and VATCalc ends in ComCalc. Each Calc method takes the
' name of the edited column and derives the other columns of the same row index from it. Document
' numbering goes through AutoID or the entry-ID dialog, and DataAddRow seeds new lines with
' defaults from the selected profile.
Imports System.Data.SqlClient

Partial Public Class SI_frmSellingReturn
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Sends every live row of _dtD to SI_spSellingItemDetailTmp_Save, tagged with _SessionID, and
    ''' returns True only if no exception was raised; on error the message is shown and False is
    ''' returned.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim Ok As Boolean = False
        Dim Cmd As New SqlCommand
        Dim CmdDelete As New SqlCommand
        Dim ConnSave As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim DaSave As New SqlDataAdapter
        Try
            ' Pushes any pending cell edit into _dtD first, so the value being typed is included
            ' in the save.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtD.Rows.Count - 1
                ' Deleted rows are skipped here and are also left out by GetChanges below, so they
                ' never reach the procedure.
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then
                    'Nothing
                Else
                    ' Marking unchanged rows as Added makes GetChanges pick them up, so the whole
                    ' grid is resent rather than only edited rows.
                    If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                    ' iRow is the row's position in the table plus one, and deleted rows still
                    ' hold their positions, so three rows with the middle one deleted save as 1
                    ' and 3.
                    _dtD.Rows(i).Item("iRow") = i + 1
                    _dtD.Rows(i).EndEdit()
                End If
            Next
            ' Opening the connection explicitly means the adapter leaves it open across all row
            ' updates; Finally disposes it on both success and error.
            If Not (ConnSave.State = ConnectionState.Open) Then ConnSave.Open()

            '-----------------------------------------------------------------------------------------
            '                      SAVE DETAIL
            '-----------------------------------------------------------------------------------------
            DaSave.InsertCommand = Cmd
            ' Each parameter is bound to a source column of the same name, so the adapter fills it
            ' per row; only @SessionID carries one fixed value for all rows.
            With DaSave.InsertCommand
                .Connection = ConnSave
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure

                'Save
                .Parameters.Clear()
                .CommandText = "SI_spSellingItemDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@SIMReturnID", SqlDbType.VarChar, 50, "SIMReturnID")
                .Parameters.Add("@SIDReturnID", SqlDbType.VarChar, 50, "SIDReturnID")

                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")

                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")

                .Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")
                .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")
                .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                .Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")

                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                .Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")

                .Parameters.Add("@ComUnit", SqlDbType.Decimal, 20, "ComUnit")
                .Parameters.Add("@ComBaseAmt", SqlDbType.Decimal, 20, "ComBaseAmt")
                .Parameters.Add("@ComOrglAmt", SqlDbType.Decimal, 20, "ComOrglAmt")

                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@AmtCost", SqlDbType.Decimal, 20, "AmtCost")

                .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 20, "InvAcctID")
                .Parameters.Add("@CostAcctID", SqlDbType.VarChar, 20, "CostAcctID")
                .Parameters.Add("@SaleAcctID", SqlDbType.VarChar, 20, "SaleAcctID")
                .Parameters.Add("@DiscAcctID", SqlDbType.VarChar, 20, "DiscAcctID")

                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@PRowID", SqlDbType.VarChar, 50, "PRowID")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' AddWithValue gives @SessionID no source column, so the adapter does not
                ' overwrite it from the row.
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With

            'Update
            DaSave.UpdateCommand = DaSave.InsertCommand

            'Save with Store Procedure
            Dim dtChange As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row is Added or Modified, for example an empty
            ' grid, and then no call is made.
            If Not (dtChange Is Nothing) Then
                ' Update runs on the copy from GetChanges, so the row states in _dtD itself are
                ' not accepted and stay Added.
                DaSave.Update(dtChange)
            End If
            '-----------------------------------------------------------------------------------------
            Ok = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ConnSave.Dispose()
        End Try
        Return Ok
    End Function
    ''' <summary>
    ''' When Status is 1 the current document ID is passed as both old and new value to the change
    ''' dialog and the new value is kept only on OK; any other Status regenerates the ID through
    ''' AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New ALL.JS_frmEntryIDChange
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
    ''' Adds a blank detail line only when both lblSIID and lblIRSMRowID are empty, then fills its
    ''' source-link IDs with empty strings and takes account and store defaults from the selected
    ''' profile row.
    ''' </summary>
    Private Sub DataAddRow()
        If Not (lblSIID.Text.Equals("")) Then Exit Sub
        If Not (lblIRSMRowID.Text.Equals("")) Then Exit Sub
        Libs.Subs.JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("SIMReturnID") = ""
            .Item("SIDReturnID") = ""
            .Item("CostAcctID") = cmbProfileID.ColValue("AcctID2")
            .Item("SaleAcctID") = cmbProfileID.ColValue("AcctID3")
            .Item("DiscAcctID") = cmbProfileID.ColValue("AcctID4")
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With
    End Sub
    ''' <summary>
    ''' Returns True unless validation or ID creation fails. With manual numbering it only validates
    ''' the typed ID; with automatic numbering it builds the ID from branch, nudiData, transaction,
    ''' customer object and document date.
    ''' </summary>
    Private Function AutoID() As Boolean
        AutoID = True
        If _Trans.IsAuto = False Then
            If Libs.Funs.JS_fErrorPro(txtDocumentID, Status, "") = True Then Return False
        Else
            ' With Status 3 no new ID is generated, and the function returns its default True.
            If Status = 3 Then Exit Function
            If Libs.Funs.JS_fErrorPro(cmbCusObjectID, Status, "") = True Then Return False
            With New Libs.JS_Automatic
                .BranchID = cmbBranchID.Text
                .iData = nudiData.Value
                .TransID = TransID
                .ObjectID = cmbCusObjectID.Text
                .TransDate = cldDocumentDate.Value
                If .CreateID = True Then
                    txtDocumentID.Text = .DocumentID
                    ' Tag keeps the automatic-numbering text alongside the visible ID; both are
                    ' cleared when creation fails.
                    txtDocumentID.Tag = .AutomaticText
                Else
                    txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    AutoID = False
                End If
            End With
        End If
    End Function
    ''' <summary>
    ''' Handles an edit to InvQty, Factor or VolQty. The conversion factor is refreshed from the
    ''' item's two units whenever InvQty is edited or is still zero.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then .Item("Factor", _iRow).Value = Libs.Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' Example: InvQty 2 and Factor 12 give VolQty 24, rounded by the rules of
                    ' VolUMID.
                    .Item("VolQty", _iRow).Value = Libs.Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' For VolQty edits there are three cases: same unit copies the quantity with
                    ' Factor 1; a fixed factor divides VolQty by Factor (0 when Factor is 0);
                    ' otherwise InvQty is derived only while it is zero, and once set the Factor
                    ' is re-derived instead.
                    If IsSameUM(_iRow) = True Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    ElseIf Libs.Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                        If .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            .Item("InvQty", _iRow).Value = Libs.Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        End If
                    Else
                        If .Item("InvQty", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = Libs.Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        Else
                            ' Example: VolQty 30 with InvQty 2 changes Factor to 15.
                            .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                        End If
                    End If
            End Select
        End With
        ' A quantity change reprices from the inventory unit price, which also runs the discount,
        ' VAT and commission steps, and recosts from the unit cost: one of two delivered units
        ' returned comes back at the cost of one.
        AmtCalc("InvUnit", _iRow)
        ' CostCalc is reached only from here, not from the AmtCalc chain, so price edits alone
        ' leave cost untouched.
        CostCalc("InvCost", _iRow)
    End Sub
    ''' <summary>
    ''' Recomputes the unit price opposite to the one edited by dividing OrglAmtBefDisc by that
    ''' unit's quantity; a zero quantity yields a zero unit price instead of dividing.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        ' Example: amount 240 over VolQty 24 gives VolUnit 10.
                        .Item("VolUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolUnit", _iRow).Value = 0
                    End If
                Case "VolUnit"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
                ' An edited amount recomputes both unit prices from it.
                Case "OrglAmtBefDisc"
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets OrglAmtBefDisc from the edited unit price and its quantity, or keeps an edited amount,
    ''' then converts it to base currency with the form's currency and rate.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    ' Example: InvQty 2 at InvUnit 120 gives 240, after which UnitCalc derives
                    ' VolUnit.
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                    UnitCalc("InvUnit", _iRow)
                Case "VolUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value
                    UnitCalc("VolUnit", _iRow)
                Case "OrglAmtBefDisc"
                    UnitCalc("OrglAmtBefDisc", _iRow)
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = Libs.Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        End With
        ' Always re-enters through DiscPercent, so a stored percentage is kept and the discount
        ' amount follows the new gross amount.
        DiscCalc("DiscPercent", _iRow)
    End Sub
    ''' <summary>
    ''' Either applies the percentage to the gross amount or derives the percentage from an edited
    ''' discount amount, then converts the discount to base and continues to VAT.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    ' Example: 240 at 5 percent gives 12, rounded to _AP.DecOrgl places.
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100, _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        ' A zero gross amount gives percentage 0 instead of dividing by zero.
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = Libs.Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        VATCalc("VATID", _iRow)
    End Sub
    ''' <summary>
    ''' VAT is calculated in base currency and the original-currency figures are converted back from
    ''' base, not computed directly.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim iVATCalc As New Libs.JS_VATCalc
                    iVATCalc.VATID = CType(Libs.Funs.JS_fIsNull(.Item("VATID", _iRow).Value, ""), String)
                    ' The taxable amount is the base gross less the base discount.
                    iVATCalc.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    iVATCalc.IsOrgl = False
                    iVATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = iVATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = iVATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = iVATCalc.AmtAftVAT
                ' An edited VAT amount keeps BaseAmtBefVAT and only resums the total.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
            .Item("OrglAmtBefVAT", _iRow).Value = Libs.Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = Libs.Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            ' The original-currency total is the sum of the two converted parts, so it matches
            ' them exactly rather than converting the base total separately.
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
        ' Commission is recalculated from the kept ComUnit after every VAT pass.
        ComCalc("ComUnit", _iRow)
    End Sub
    ''' <summary>
    ''' Commission is per inventory unit: ComUnit times InvQty, or ComUnit back-derived from an
    ''' edited amount, with zero quantity giving ComUnit 0.
    ''' </summary>
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit"
                    ' Example: InvQty 2 at ComUnit 3.5 gives 7, rounded to _AP.DecOrgl places.
                    .Item("ComOrglAmt", _iRow).Value = Decimal.Round(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value, _AP.DecOrgl)
                Case "ComOrglAmt"
                    If (.Item("InvQty", _iRow).Value <> 0) Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("ComUnit", _iRow).Value = 0
                    End If
            End Select
            .Item("ComBaseAmt", _iRow).Value = Libs.Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("ComOrglAmt", _iRow).Value, nudOrglRate.Value)
        End With
    End Sub
    ''' <summary>
    ''' Reads cost cells from dgvAcct and quantities from dgvDetail at the same row index, sets
    ''' AmtCost from the edited unit cost, and passes the edited column on to UnitCost.
    ''' </summary>
    Private Sub CostCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvAcct
            Select Case _ColName
                Case "InvCost"
                    .Item("AmtCost", _iRow).Value = dgvDetail.Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCost("InvCost", _iRow)
                Case "VolCost"
                    .Item("AmtCost", _iRow).Value = dgvDetail.Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCost("VolCost", _iRow)
                Case "AmtCost"
                    ' An edited total cost is passed on to UnitCost unchanged.
                    UnitCost("AmtCost", _iRow)
            End Select
        End With
    End Sub

End Class
