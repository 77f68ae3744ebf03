' Handles the detail grid events of CB_frmReceiptVoucher and keeps each row's amount columns in
' step. A row's BaseAmt is the sum of BaseAmt1 and BaseAmt2. Amt1Calc and Amt2Calc convert between
' each Orgl and Base pair and then call AmtCalc to sync OrglAmt, while AmtCalc on OrglAmt pushes a
' large difference back into part 1 or part 2. Each cell write raises CellValueChanged again, so
' the shared _IsCalculating flag is set around these chains and that handler ignores changes while
' it is set. Most handlers do nothing while Status is 1 or lower, and header combos copy names
' into text boxes.
Imports Cyvotor.Libs.Funs

Partial Public Class CB_frmReceiptVoucher
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Recomputes part 1 of a row from the cell named by _ColName, then refreshes VAT, the row
    ''' total and OrglAmt. A change to OrglRate or OrglAmt1 derives BaseAmt1 through JS_fOrgl2Base,
    ''' and a change to BaseAmt1 derives OrglAmt1 through JS_fBase2Orgl. Part 1 uses the row's own
    ''' OrglID and OrglRate, unlike Amt2Calc. Callers set _IsCalculating first so the writes here do
    ''' not start a second calculation.
    ''' </summary>
    Private Sub Amt1Calc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "OrglRate"
                    .Item("BaseAmt1", _iRow).Value = JS_fOrgl2Base(CType(.Item("OrglID", _iRow).Value, String),
                                             CType(.Item("OrglAmt1", _iRow).Value, Decimal),
                                             CType(.Item("OrglRate", _iRow).Value, Decimal))


                Case "OrglAmt1"
                    .Item("BaseAmt1", _iRow).Value = JS_fOrgl2Base(CType(.Item("OrglID", _iRow).Value, String),
                                                     CType(.Item("OrglAmt1", _iRow).Value, Decimal),
                                                     CType(.Item("OrglRate", _iRow).Value, Decimal))


                Case "BaseAmt1"
                    .Item("OrglAmt1", _iRow).Value = JS_fBase2Orgl(CType(.Item("OrglID", _iRow).Value, String),
                                                     CType(.Item("BaseAmt1", _iRow).Value, Decimal),
                                                     CType(.Item("OrglRate", _iRow).Value, Decimal))

            End Select
            If Not JS_fIsNull(.Item("VATID", _iRow).Value, "").Equals("") Then
                VATCalc("VATID", _iRow)
            End If
            ' The total is rebuilt from both parts, e.g. BaseAmt1 800 and BaseAmt2 200 give
            ' BaseAmt 1000, and AmtCalc then brings OrglAmt in line with it.
            .Item("BaseAmt", _iRow).Value = .Item("BaseAmt1", _iRow).Value + .Item("BaseAmt2", _iRow).Value
            AmtCalc("BaseAmt", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Recomputes part 2 of a row, converting with the header cmbOrglID text and nudOrglRate rather
    ''' than the row's OrglID and OrglRate, then rebuilds BaseAmt and resyncs OrglAmt as Amt1Calc
    ''' does.
    ''' </summary>
    Private Sub Amt2Calc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "OrglAmt2"
                    ' Tiny OrglAmt2 values are not converted: at 0.05 the existing BaseAmt2 is
                    ' kept, while 0.2 is converted.
                    If JS_fABS(.Item("OrglAmt2", _iRow).Value) > 0.1 Then
                        .Item("BaseAmt2", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text,
                                                 .Item("OrglAmt2", _iRow).Value,
                                                 nudOrglRate.Value)
                    End If

                Case "BaseAmt2"
                    .Item("OrglAmt2", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text,
                                             .Item("BaseAmt2", _iRow).Value,
                                             nudOrglRate.Value)
                    ' Converted results within 0.1 of zero are snapped to 0, so a small BaseAmt2
                    ' leaves no fractional OrglAmt2.
                    If JS_fABS(.Item("OrglAmt2", _iRow).Value) <= 0.1 Then .Item("OrglAmt2", _iRow).Value = 0

            End Select
            .Item("BaseAmt", _iRow).Value = .Item("BaseAmt1", _iRow).Value + .Item("BaseAmt2", _iRow).Value
            AmtCalc("BaseAmt", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Keeps OrglAmt and BaseAmt of a row in step. From BaseAmt it derives OrglAmt; from OrglAmt it
    ''' derives BaseAmt and may hand the difference to part 1 or part 2, whose routines call back
    ''' here only with BaseAmt, so the chain ends.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Dim cTemp As Decimal
            Select Case _ColName
                Case "OrglAmt"
                    .Item("BaseAmt", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text,
                                             CType(.Item("OrglAmt", _iRow).Value, Decimal),
                                             nudOrglRate.Value)
                    cTemp = CType(.Item("BaseAmt", _iRow).Value - .Item("BaseAmt1", _iRow).Value, Decimal)

                    ' Differences under 1000 in absolute value are not redistributed; BaseAmt
                    ' keeps its new value and the parts stay as they were. BaseAmt 10,500 against
                    ' BaseAmt1 10,000 gives 500 and stops here, while 11,500 gives 1,500 and
                    ' continues.
                    If JS_fABS(cTemp) < 1000 Then Exit Sub
                    ' With an empty part 1 the whole difference becomes BaseAmt1, and Amt1Calc
                    ' derives OrglAmt1 and rebuilds the total.
                    If .Item("BaseAmt1", _iRow).Value = 0 Then
                        .Item("BaseAmt1", _iRow).Value = cTemp
                        Amt1Calc("BaseAmt1", _iRow)

                    Else
                        ' Otherwise the difference goes to BaseAmt2 only when the row has no
                        ' VATID; Amt2Calc runs in both cases to refresh OrglAmt2 and the total.
                        If .Item("VATID", _iRow).Value.Equals("") Then .Item("BaseAmt2", _iRow).Value = cTemp
                        Amt2Calc("BaseAmt2", _iRow)

                    End If


                Case "BaseAmt"
                    ' At a rate of 1 the two amounts are equal and no conversion is done.
                    If nudOrglRate.Value = 1 Then
                        .Item("OrglAmt", _iRow).Value = .Item("BaseAmt", _iRow).Value
                    Else
                        cTemp = JS_fBase2Orgl(cmbOrglID.Text,
                                               CType(.Item("BaseAmt", _iRow).Value, Decimal),
                                               nudOrglRate.Value)
                        ' A result that rounds to within 1 of the current OrglAmt leaves it
                        ' untouched, so round trips do not keep rewriting it; 100.4 against an
                        ' existing 101.2 rounds to 100 and 101, and 101.2 stays.
                        If JS_fABS(Math.Round(cTemp) - Math.Round(CType(.Item("OrglAmt", _iRow).Value, Decimal))) <= 1 Then Exit Sub
                        .Item("OrglAmt", _iRow).Value = cTemp

                    End If

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Clicking the RefID cell opens AL_frmDebtBalList to pick one debt for the row's ObjectID and
    ''' OffAcctID1. Nothing opens while loading, when either value is empty, when IsDebt is 0, or
    ''' when the RefID cell's Tag is "T".
    ''' </summary>
    Private Sub dgvDetail_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If _FormLoading Then Exit Sub
        Dim _colname As String
        With dgvDetail
            _colname = .Columns(e.ColumnIndex).Name
            Select Case _colname
                Case "RefID"
                    If JS_fIsNull(.Item("ObjectID", e.RowIndex).Value, "").Equals("") Then Exit Sub
                    If JS_fIsNull(.Item("OffAcctID1", e.RowIndex).Value, "").Equals("") Then Exit Sub
                    If .Item("IsDebt", e.RowIndex).Value = 0 Then Exit Sub
                    If JS_fIsNull(.Item("RefID", e.RowIndex).Tag, "").Equals("T") Then Exit Sub
                    ' _FormLoading stays set while the dialog is open so this handler cannot open
                    ' another one; it is cleared on the empty-selection path and after the dialog
                    ' closes.
                    _FormLoading = True
                    Using iForm As New ALL.AL_frmDebtBalList
                    iForm.TransID = TransID
                    iForm.MenuAllow = MenuAllow
                    iForm.BranchID = cmbBranchID.Text
                    iForm.ObjectID = .Item("ObjectID", e.RowIndex).Value
                    iForm.DebtAcctID = .Item("OffAcctID1", e.RowIndex).Value

                    iForm.CBDate = cldDocumentDate.Value
                    iForm.iData = nudiData.Value
                    iForm.Memo = txtMemoVN.Text
                    iForm.Is1Row = True
                    If iForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        Dim iRow As DataRow = iForm.RowSelected
                        ' Leaving here still disposes the dialog because the exit is inside the
                        ' Using block.
                        If iRow Is Nothing Then
                            _FormLoading = False
                            Exit Sub
                        End If
                        .Item("DebtID", e.RowIndex).Value = iRow("DebtID")
                        .Item("RefID", e.RowIndex).Value = iRow("DocumentID")
                        .Item("OrglID", e.RowIndex).Value = iRow("OrglID")

                        ' The flag keeps CellValueChanged from running its chain while the debt
                        ' values are written; the single AmtCalc call below then syncs OrglAmt
                        ' with the new BaseAmt.
                        _IsCalculating = True
                        .Item("OrglRate", e.RowIndex).Value = iRow("OrglRate")
                        ' Amounts are filled only for a nonzero base balance and as absolute
                        ' values, so a balance of -5,000 fills 5,000; a zero balance leaves the
                        ' row's amounts as they were.
                        If iRow("BaseBal") <> 0 Then
                            .Item("OrglAmt1", e.RowIndex).Value = Math.Abs(iRow("OrglBal"))
                            .Item("BaseAmt1", e.RowIndex).Value = Math.Abs(iRow("BaseBal"))
                            .Item("BaseAmt", e.RowIndex).Value = Math.Abs(iRow("BaseBal"))
                            If Not JS_fIsNull(.Item("VATID", e.RowIndex).Value, "").Equals("") Then VATCalc("VATID", e.RowIndex)
                        End If
                        AmtCalc("BaseAmt", e.RowIndex)
                        _IsCalculating = False
                    End If
                    End Using
                    _FormLoading = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reacts to cell edits: lookup columns copy values from the selected combo item, and amount
    ''' columns start the matching calculation unless one is already running.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        Dim _colname As String
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub

            _colname = .Columns(e.ColumnIndex).Name

            Dim objCol As Libs.JS_GridColComboEx
            If _colname = "OffAcctID1" OrElse
                _colname = "ObjectID" OrElse
                _colname = "VATID" Then
                objCol = CType(.Columns(e.ColumnIndex), Libs.JS_GridColComboEx)
                Select Case _colname
                    Case "OffAcctID1"
                        .Item("DebtID", e.RowIndex).Value = ""
                        .Item("RefID", e.RowIndex).Value = ""
                        ' Picking an account clears the chosen debt and takes OrglID from the
                        ' account, falling back to _apSetup.BaseID; OrglRate is 1 for BaseID and
                        ' the header nudOrglRate otherwise.
                        .Item("OrglID", e.RowIndex).Value = JS_fIsNull(objCol.ColValue("OrglID"), _apSetup.BaseID)
                        .Item("OrglRate", e.RowIndex).Value = IIf(.Item("OrglID", e.RowIndex).Value.Equals(_apSetup.BaseID), 1, nudOrglRate.Value)
                        ' Without a selected item IsDebt and IsCash keep their old values.
                        If objCol.SelectedIndex < 0 Then Exit Sub
                        .Item("IsDebt", e.RowIndex).Value = objCol.ColValue("IsDebt")
                        .Item("IsCash", e.RowIndex).Value = objCol.ColValue("IsCash")

                    Case "ObjectID"
                        .Item("DebtID", e.RowIndex).Value = ""
                        .Item("RefID", e.RowIndex).Value = ""
                        .Item("OrglID", e.RowIndex).Value = _apSetup.BaseID
                        ' The earlier flag value is restored rather than cleared, so a calculation
                        ' already running stays protected; the reset makes part amounts equal base
                        ' amounts at rate 1.
                        Dim bCalc As Boolean = _IsCalculating
                        _IsCalculating = True
                        .Item("OrglRate", e.RowIndex).Value = 1
                        .Item("OrglAmt1", e.RowIndex).Value = .Item("BaseAmt1", e.RowIndex).Value
                        .Item("OrglAmt2", e.RowIndex).Value = .Item("BaseAmt2", e.RowIndex).Value
                        _IsCalculating = bCalc
                        If objCol.SelectedIndex < 0 Then Exit Sub

                        ' VatGrid is addressed with the detail row's index, so each detail row
                        ' fills the invoice fields of the VatGrid row at the same position.
                        With VatGrid
                            .Item("InvName", e.RowIndex).Value = objCol.ColValue("ObjectName")
                            .Item("InvAddress", e.RowIndex).Value = objCol.ColValue("Address")
                            .Item("TaxCode", e.RowIndex).Value = objCol.ColValue("TaxCode")
                            .Item("InvForm", e.RowIndex).Value = objCol.ColValue("InvForm")
                            .Item("InvCode", e.RowIndex).Value = objCol.ColValue("InvCode")
                            .Item("InvSeri", e.RowIndex).Value = objCol.ColValue("InvSeri")
                        End With


                    Case "VATID"
                        If objCol.SelectedIndex < 0 Then Exit Sub
                        ' A selected VAT code sets OffAcctID2 from its VATAcctID; with no
                        ' selection the handler exits before VATCalc runs.
                        .Item("OffAcctID2", e.RowIndex).Value = objCol.ColValue("VATAcctID")

                End Select
            End If
            Select Case _colname
                Case "OrglRate", "OrglAmt1",
                     "BaseAmt1",
                     "OrglAmt2", "BaseAmt2",
                     "VATID", "OrglAmt"


                    ' Writes made by the calculation routines raise this event again; the flag
                    ' turns those nested events into no-ops, and Finally clears it even if a
                    ' routine throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                    Select Case _colname
                        Case "OrglRate", "OrglAmt1", "BaseAmt1"
                            Amt1Calc(_colname, e.RowIndex)


                        Case "OrglAmt2", "BaseAmt2"
                            Amt2Calc(_colname, e.RowIndex)


                        Case "VATID"
                            VATCalc("VATID", e.RowIndex)

                        Case "OrglAmt"
                            AmtCalc(_colname, e.RowIndex)

                    End Select

                    Finally
                        _IsCalculating = False
                    End Try


            End Select
        End With
    End Sub

    ''' <summary>
    ''' Adds a new row after a cell of the last row is left, once that row has an OffAcctID1 and a
    ''' positive BaseAmt1.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub

            If .Item("OffAcctID1", e.RowIndex).Value Is DBNull.Value OrElse .Item("OffAcctID1", e.RowIndex).Value = "" Then Exit Sub

            If .Item("BaseAmt1", e.RowIndex).Value <= 0 Then Exit Sub
            '不是空行,并且OffAcctID1不为空，增加一行
            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' On entering a row, fills BaseAmt1 with what is left of nudBaseAmt after
    ''' SummaryGet("BaseAmt", "OffAcctID1"), clamped at zero: 10,000 against 7,000 gives 3,000, and
    ''' against 12,000 gives 0.
    ''' </summary>
    Private Sub dgvDetail_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.RowEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        Dim cTemp As Decimal
        With dgvDetail
            .Summary()
            cTemp = nudBaseAmt.Value - .SummaryGet("BaseAmt", "OffAcctID1")
            If cTemp < 0 Then cTemp = 0
            _IsCalculating = True
            ' A row with positive BaseAmt1 is overwritten only while its OffAcctID1 is empty; a
            ' row with zero or negative BaseAmt1 always gets the remainder. The flag stops the
            ' CellValueChanged chain because Amt1Calc is called directly.
            If .Item("BaseAmt1", e.RowIndex).Value > 0 Then
                If .Item("OffAcctID1", e.RowIndex).Value.Equals("") Then
                    .Item("BaseAmt1", e.RowIndex).Value = cTemp
                    Amt1Calc("BaseAmt1", e.RowIndex)
                End If
            Else
                '增加行
                .Item("BaseAmt1", e.RowIndex).Value = cTemp
                Amt1Calc("BaseAmt1", e.RowIndex)
            End If
            _IsCalculating = False
        End With
    End Sub

    ''' <summary>
    ''' Clicking an empty grid adds its first row once BefDetail returns True; the Enter handler
    ''' below does the same, and both stop once any row exists.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub

        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub

        DataAddRow()
    End Sub

    ''' <summary>
    ''' The type name is always refreshed; the memo is copied only when Status is 2.
    ''' </summary>
    Private Sub cmbPRTypeID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPRTypeID.SelectedIndexChanged
        txtPRTypeName.Text = CType(cmbPRTypeID.ColValue(1), String)
        If Status <> 2 Then Exit Sub
        txtMemoVN.Text = txtPRTypeName.Text

    End Sub


    ''' <summary>
    ''' Reloads the grid's ObjectID combo column when the header combo's data changes; the checks
    ''' avoid a failed cast when the column is missing or of another type.
    ''' </summary>
    Private Sub cmbObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.DataChanged
        If Not dgvDetail.Columns.Contains("ObjectID") Then Exit Sub
        If Not TypeOf dgvDetail.Columns("ObjectID") Is Libs.JS_GridColComboEx Then Exit Sub
        Dim o As Libs.JS_GridColComboEx = CType(dgvDetail.Columns("ObjectID"), Libs.JS_GridColComboEx)
        o.ReLoad()
    End Sub

    ''' <summary>
    ''' The name is always refreshed; the payer text is copied only when Status is 2.
    ''' </summary>
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = CType(cmbObjectID.ColValue(1), String)
        If Status <> 2 Then Exit Sub

        txtPayer.Text = txtObjectName.Text

    End Sub

End Class
