' Keeps the detail rows of the payment voucher consistent: grid events dispatch edits to Amt1Calc,
' Amt2Calc, VATCalc and AmtCalc, which convert between original-currency and base-currency columns
' and rebuild BaseAmt as BaseAmt1 plus BaseAmt2. These calculators write cells that raise
' CellValueChanged again, so the shared _IsCalculating flag must be set around any programmatic
' write that should not trigger a recalculation. Amt1Calc converts with the row's own OrglID and
' OrglRate, while Amt2Calc and AmtCalc use the header cmbOrglID and nudOrglRate. Other handlers
' pick a debt document into a row, prefill BaseAmt1 with the part of nudBaseAmt not yet allocated,
' and add rows automatically; every handler does nothing while Status is 1 or less.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Partial Public Class CB_frmPaymentVoucher
    Inherits JS_Form

    ''' <summary>
    ''' Only the "VATID" name does anything. The VAT is computed on BaseAmt1 in base currency
    ''' (IsOrgl False) and stored in BaseAmt2. Amt2Calc then derives OrglAmt2 and rebuilds the row
    ''' total, so callers do not need to add BaseAmt1 and BaseAmt2 themselves.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim _VAT As New JS_VATCalc
                    _VAT.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VAT.AmtCalcVAT = .Item("BaseAmt1", _iRow).Value
                    _VAT.IsOrgl = False
                    _VAT.Calc()
                    .Item("BaseAmt2", _iRow).Value = _VAT.AmtVAT
                    'Calc Amt
                    Amt2Calc("BaseAmt2", _iRow)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Syncs the first amount pair using the row's own currency and rate. When the row has a VAT
    ''' code, the VAT is recomputed because it depends on BaseAmt1. Either way it ends by rebuilding
    ''' BaseAmt and passing it to AmtCalc so that OrglAmt follows.
    ''' </summary>
    Private Sub Amt1Calc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "OrglRate", "OrglAmt1"
                    ' An edit to the rate or to the original amount makes the base amount the
                    ' value that is derived.
                    .Item("BaseAmt1", _iRow).Value = JS_fOrgl2Base(.Item("OrglID", _iRow).Value, .Item("OrglAmt1", _iRow).Value, .Item("OrglRate", _iRow).Value)
                Case "BaseAmt1"
                    .Item("OrglAmt1", _iRow).Value = JS_fBase2Orgl(.Item("OrglID", _iRow).Value, .Item("BaseAmt1", _iRow).Value, .Item("OrglRate", _iRow).Value)
            End Select
            ' JS_fIsNull lets a DBNull VAT code count as empty, so rows without VAT keep whatever
            ' BaseAmt2 they already hold.
            If JS_fIsNull(.Item("VATID", _iRow).Value, "").Equals("") = False Then VATCalc("VATID", _iRow)
            .Item("BaseAmt", _iRow).Value = .Item("BaseAmt1", _iRow).Value + .Item("BaseAmt2", _iRow).Value
            AmtCalc("BaseAmt", _iRow)
        End With
    End Sub
    ''' <summary>
    ''' Syncs the VAT amount pair, always at the header currency and rate rather than the row's.
    ''' </summary>
    Private Sub Amt2Calc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "OrglAmt2"
                    ' Original amounts of 0.1 or less are not converted, so BaseAmt2 keeps its
                    ' value and only the total is rebuilt.
                    If JS_fABS(.Item("OrglAmt2", _iRow).Value) <= 0.1 Then Exit Select
                    .Item("BaseAmt2", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmt2", _iRow).Value, nudOrglRate.Value)
                Case "BaseAmt2"
                    .Item("OrglAmt2", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmt2", _iRow).Value, nudOrglRate.Value)
                    ' Conversion residue of 0.1 or less is written as 0. For example, an OrglAmt2
                    ' of 0.04 is stored as 0.
                    If JS_fABS(.Item("OrglAmt2", _iRow).Value) <= 0.1 Then .Item("OrglAmt2", _iRow).Value = 0
            End Select
            .Item("BaseAmt", _iRow).Value = .Item("BaseAmt1", _iRow).Value + .Item("BaseAmt2", _iRow).Value
            AmtCalc("BaseAmt", _iRow)
        End With
    End Sub
    ''' <summary>
    ''' Keeps the row total and its original-currency amount in step. The "BaseAmt" case is the
    ''' final step that every other calculator reaches.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "OrglAmt"
                    .Item("BaseAmt", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmt", _iRow).Value, nudOrglRate.Value)
                    ' _BaseAmt2 is the part of the new total that BaseAmt1 does not cover. For
                    ' example, a total of 1,500,000 against a BaseAmt1 of 1,000,000 gives 500,000.
                    Dim _BaseAmt2 As Decimal = .Item("BaseAmt", _iRow).Value - .Item("BaseAmt1", _iRow).Value
                    ' Differences below 1000 in absolute value leave the split untouched.
                    If JS_fABS(_BaseAmt2) < 1000 Then Exit Select
                    ' On a row with no BaseAmt1 yet, the whole difference becomes BaseAmt1.
                    ' Amt1Calc then derives OrglAmt1 and VAT.
                    If .Item("BaseAmt1", _iRow).Value = 0 Then
                        .Item("BaseAmt1", _iRow).Value = _BaseAmt2
                        Amt1Calc("BaseAmt1", _iRow)
                    Else
                        ' With no VAT code the difference becomes BaseAmt2. With a VAT code,
                        ' BaseAmt2 keeps its computed VAT and is only reconverted.
                        If .Item("VATID", _iRow).Value.Equals("") Then .Item("BaseAmt2", _iRow).Value = _BaseAmt2
                        Amt2Calc("BaseAmt2", _iRow)
                    End If
                Case "BaseAmt"
                    ' At rate 1 no conversion is needed, so OrglAmt simply mirrors BaseAmt.
                    If nudOrglRate.Value = 1 Then
                        .Item("OrglAmt", _iRow).Value = .Item("BaseAmt", _iRow).Value
                    Else
                        Dim _OrglAmt As Decimal = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmt", _iRow).Value, nudOrglRate.Value)
                        ' Both values are rounded to whole units first. If they differ by at most
                        ' 1, the existing OrglAmt is kept so rounding noise does not overwrite it;
                        ' for example, 20.4 and 21.3 round to 20 and 21 and leave the cell
                        ' unchanged.
                        If JS_fABS(Decimal.Subtract(Decimal.Round(_OrglAmt), Decimal.Round(.Item("OrglAmt", _iRow).Value))) <= 1 Then Exit Sub
                        .Item("OrglAmt", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmt", _iRow).Value, nudOrglRate.Value)
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A click on RefID opens the debt balance list. The chosen open document is then copied into
    ''' the row.
    ''' </summary>
    Private Sub dgvDetail_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub 'Ko cho phep load
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If _FormLoading Then Exit Sub

        Select Case dgvDetail.Columns(e.ColumnIndex).Name
            Case "RefID"
                ' Both the object and the debt account must be chosen before a debt document can
                ' be looked up.
                If dgvDetail.Item("ObjectID", e.RowIndex).Value Is DBNull.Value OrElse dgvDetail.Item("ObjectID", e.RowIndex).Value.Equals("") Then Exit Sub
                If dgvDetail.Item("OffAcctID1", e.RowIndex).Value Is DBNull.Value OrElse dgvDetail.Item("OffAcctID1", e.RowIndex).Value.Equals("") Then Exit Sub
                ' Rows whose account is not a debt account, and cells tagged "T", are not offered
                ' the picker.
                If dgvDetail.Item("IsDebt", e.RowIndex).Value = 0 Then Exit Select
                If JS_fIsNull(dgvDetail.Item("RefID", e.RowIndex).Tag, "").Equals("T") Then Exit Select

                ' _FormLoading blocks re-entry into this handler while the dialog is open. It must
                ' be cleared on every path that leaves after this point.
                _FormLoading = True
                Using _frmDebtBalList As New AL_frmDebtBalList
                _frmDebtBalList.TransID = TransID
                _frmDebtBalList.MenuAllow = MenuAllow
                _frmDebtBalList.BranchID = cmbBranchID.Text
                _frmDebtBalList.ObjectID = dgvDetail.Item("ObjectID", e.RowIndex).Value
                _frmDebtBalList.DebtAcctID = dgvDetail.Item("OffAcctID1", e.RowIndex).Value
                _frmDebtBalList.CBDate = cldDocumentDate.Value
                _frmDebtBalList.iData = nudiData.Value
                _frmDebtBalList.Memo = txtMemoVN.Text
                _frmDebtBalList.Is1Row = True
                If _frmDebtBalList.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Dim _r As DataRow = _frmDebtBalList.RowSelected
                    If _r Is Nothing Then
                        ' Exit Select skips the reset at the end of the case, so the flag is
                        ' cleared here first.
                        _FormLoading = False
                        Exit Select
                    End If
                    dgvDetail.Item("DebtID", e.RowIndex).Value = _r.Item("DebtID")
                    dgvDetail.Item("RefID", e.RowIndex).Value = _r.Item("DocumentID")
                    dgvDetail.Item("OrglID", e.RowIndex).Value = _r.Item("OrglID")
                    ' _IsCalculating keeps the writes below from raising Amt1Calc through
                    ' CellValueChanged. The amounts are then synced once by AmtCalc.
                    _IsCalculating = True
                    dgvDetail.Item("OrglRate", e.RowIndex).Value = _r.Item("OrglRate")
                    ' Math.Abs stores the open balance as a positive payment whatever its sign. A
                    ' zero balance leaves the existing amounts in place.
                    If _r.Item("BaseBal") <> 0 Then
                        dgvDetail.Item("OrglAmt1", e.RowIndex).Value = Math.Abs(_r.Item("OrglBal"))
                        dgvDetail.Item("BaseAmt1", e.RowIndex).Value = Math.Abs(_r.Item("BaseBal"))
                        dgvDetail.Item("BaseAmt", e.RowIndex).Value = Math.Abs(_r.Item("BaseBal"))
                        If JS_fIsNull(dgvDetail.Item("VATID", e.RowIndex).Value, "").Equals("") = False Then VATCalc("VATID", e.RowIndex)
                    End If
                    AmtCalc("BaseAmt", e.RowIndex)
                    _IsCalculating = False
                End If
                End Using
                _FormLoading = False
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors lookup data from combo selections into the row, then routes amount edits to the
    ''' matching calculator.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub 'Ko cho phep load
        With dgvDetail
            ' With no current cell the change did not come from the user, so nothing is
            ' recalculated.
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                Case "OffAcctID1", "OffAcctID2", "ObjectID", "VATID"
                    ' The cast gives access to ColValue, which reads other columns of the selected
                    ' combo item.
                    Dim _Col As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    Select Case .Columns(e.ColumnIndex).Name
                        Case "OffAcctID1"
                            ' A new debt account invalidates any debt document already picked. The
                            ' row takes the account's currency, falling back to the base currency,
                            ' and uses rate 1 for the base currency or the header rate otherwise.
                            dgvDetail.Item("DebtID", e.RowIndex).Value = ""
                            dgvDetail.Item("RefID", e.RowIndex).Value = ""
                            dgvDetail.Item("OrglID", e.RowIndex).Value = JS_fIsNull(_Col.ColValue("OrglID"), _apSetup.BaseID)
                            dgvDetail.Item("OrglRate", e.RowIndex).Value = IIf(dgvDetail.Item("OrglID", e.RowIndex).Value.Equals(_apSetup.BaseID), 1, nudOrglRate.Value)
                            ' Exit Sub here also skips the amount recalculation further down.
                            If _Col.SelectedIndex < 0 Then Exit Sub
                            dgvDetail.Item("IsDebt", e.RowIndex).Value = _Col.ColValue("IsDebt")
                            dgvDetail.Item("IsCash", e.RowIndex).Value = _Col.ColValue("IsCash")
                        Case "ObjectID"
                            dgvDetail.Item("DebtID", e.RowIndex).Value = ""
                            dgvDetail.Item("RefID", e.RowIndex).Value = ""
                            ' Changing the object resets the row to base currency at rate 1 and
                            ' copies base amounts to original amounts. The flag stops these writes
                            ' from recalculating.
                            _IsCalculating = True
                            dgvDetail.Item("OrglID", e.RowIndex).Value = _apSetup.BaseID
                            dgvDetail.Item("OrglRate", e.RowIndex).Value = 1
                            dgvDetail.Item("OrglAmt1", e.RowIndex).Value = dgvDetail.Item("BaseAmt1", e.RowIndex).Value
                            dgvDetail.Item("OrglAmt2", e.RowIndex).Value = dgvDetail.Item("BaseAmt2", e.RowIndex).Value
                            _IsCalculating = False
                            If _Col.SelectedIndex < 0 Then Exit Sub
                            ' Invoice details are copied into the VatGrid row that has the same
                            ' index as this detail row.
                            With VatGrid
                                .Item("InvName", e.RowIndex).Value = _Col.ColValue("ObjectName")
                                .Item("InvAddress", e.RowIndex).Value = _Col.ColValue("Address")
                                .Item("TaxCode", e.RowIndex).Value = _Col.ColValue("TaxCode")
                                .Item("InvForm", e.RowIndex).Value = _Col.ColValue("InvForm")
                                .Item("InvCode", e.RowIndex).Value = _Col.ColValue("InvCode")
                                .Item("InvSeri", e.RowIndex).Value = _Col.ColValue("InvSeri")
                            End With
                        Case "VATID"
                            If _Col.SelectedIndex < 0 Then Exit Sub
                            ' Choosing a VAT code sets the VAT offset account from that code. Its
                            ' VAT amount is then computed by the second Select below.
                            dgvDetail.Item("OffAcctID2", e.RowIndex).Value = _Col.ColValue("VATAcctID")
                    End Select
            End Select

            Select Case .Columns(e.ColumnIndex).Name
                Case "OrglRate", "OrglAmt1", "BaseAmt1", _
                        "OrglAmt2", "BaseAmt2", "VATID", _
                        "OrglAmt"
                    ' A write made by a calculator lands here again, so it is ignored instead of
                    ' recursing.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try

                    Select Case .Columns(e.ColumnIndex).Name
                        Case "OrglRate", "OrglAmt1", "BaseAmt1"
                            Amt1Calc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "OrglAmt2", "BaseAmt2"
                            Amt2Calc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                        Case "VATID"
                            VATCalc("VATID", e.RowIndex)
                        Case "OrglAmt"
                            AmtCalc(.Columns(e.ColumnIndex).Name, e.RowIndex)
                    End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Adds a new row automatically once the last row has an account and a positive BaseAmt1.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub 'Ko cho phep load
        With dgvDetail
            If e.RowIndex < dgvDetail.RowCount - 1 Then Exit Sub
            If .Item("OffAcctID1", e.RowIndex).Value Is DBNull.Value OrElse .Item("OffAcctID1", e.RowIndex).Value = "" Then Exit Sub
            If .Item("BaseAmt1", e.RowIndex).Value <= 0 Then Exit Sub
            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' Prefills BaseAmt1 of the entered row with the part of the header amount not yet allocated.
    ''' </summary>
    Private Sub dgvDetail_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.RowEnter
        If Status <= 1 Then Exit Sub 'Ko cho phep load
        If e.RowIndex < 0 Then Exit Sub
        With dgvDetail
            .Summary()
            ' The remainder is nudBaseAmt minus the summary value that SummaryGet returns for
            ' BaseAmt. For example, 10,000,000 minus 7,000,000 gives 3,000,000. A negative result
            ' is clamped to 0.
            Dim _BaseAmt1 As Decimal = nudBaseAmt.Value - .SummaryGet("BaseAmt", "OffAcctID1")
            If _BaseAmt1 < 0 Then _BaseAmt1 = 0
            _IsCalculating = True
            ' A positive amount is overwritten only while the row has no account. Rows with an
            ' account and an amount keep what the user entered.
            If .Item("BaseAmt1", e.RowIndex).Value > 0 Then
                If .Item("OffAcctID1", e.RowIndex).Value.Equals("") = True Then
                    .Item("BaseAmt1", e.RowIndex).Value = _BaseAmt1
                    Amt1Calc("BaseAmt1", e.RowIndex)
                End If
            Else
                .Item("BaseAmt1", e.RowIndex).Value = _BaseAmt1
                Amt1Calc("BaseAmt1", e.RowIndex)
            End If
            _IsCalculating = False
        End With
    End Sub

    ''' <summary>
    ''' Click and Enter share the same logic: an empty grid gets its first row if BefDetail allows
    ''' it. Whichever event fires first adds the row, so the second finds RowCount at least 1 and
    ''' does nothing.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub 'Ko cho phep load
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub 'Ko cho phep load
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub

End Class
