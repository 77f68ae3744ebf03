' Wires the quotation form's detail grid and header controls into its pricing logic. Edits to grid
' cells go to QtyCalc, AmtCalc, DiscCalc, VATCalc or ComCalc by column name, and choosing an item
' pulls its defaults and matrix prices through SellPrice and SellDisc. The shared _IsCalculating
' flag stops values written during a calculation from re-entering the CellValueChanged handler.
' Header combos copy defaults from the chosen customer, currency and profile, mostly only when
' Status is above 1. Lines can also be loaded from a selection session or an Excel import.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.ALL.AL_frmDebtBalList
Imports Cyvotor.SI.SI_frmSellingQuotation
Partial Public Class SI_frmSellingQuotation
    Inherits Cyvotor.Libs.JS_Form

#Region "Grid"
    ''' <summary>
    ''' Routes every edited cell to the matching calculation by column name. Nothing runs for header
    ''' cells (negative column index) or while Status is 1 or less.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub

        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub

            Dim _colName As String = .Columns(e.ColumnIndex).Name
            Select Case _colName
                Case "ItemID"
                    ' Picking an item copies its units, output VAT code, flags and factor from the
                    ' combo's selected row into the line before pricing it.
                    Dim cmb As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    If cmb.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cmb.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cmb.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cmb.ColValue("VolUMID")
                    .Item("VATID", e.RowIndex).Value = cmb.ColValue("OutVATID")

                    .Item("iItem", e.RowIndex).Value = cmb.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cmb.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cmb.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = cmb.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = cmb.ColValue("Factor")
                    ' Factor is locked when the item has a fixed factor or both units match. For
                    ' example, InvUMID "KG" and VolUMID "KG" make IsSameUM True, so the cell
                    ' becomes read-only.
                    .Item("Factor", e.RowIndex).ReadOnly = IIf(.Item("IsFixedFactor", e.RowIndex).Value OrElse IsSameUM(e.RowIndex), True, False)

                    ' SellPrice is called outside the _IsCalculating guard, so a new item is
                    ' priced even while no other calculation is running.
                    SellPrice(e.RowIndex)

                Case "ItemSize"
                    SellPrice(e.RowIndex)
                Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                    ' Writing a value back into the grid raises CellValueChanged again. With the
                    ' flag set, those nested events exit here, and the Finally clears the flag
                    ' even when a calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Dim _Row As Integer = e.RowIndex
                        Select Case _colName
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalc(_colName, _Row)
                            Case "InvUnit", "VolUnit", "OrglAmtBefDisc"
                                AmtCalc(_colName, _Row)
                            Case "DiscPercent", "OrglAmtDisc"
                                DiscCalc(_colName, _Row)
                            Case "VATID", "BaseAmtVAT"
                                VATCalc(_colName, _Row)
                            Case "ComUnit", "ComOrglAmt"
                                ComCalc(_colName, _Row)
                        End Select

                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Compares the two unit IDs as strings, where a result of 0 means equal. It feeds the Factor
    ''' read-only rule.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            If String.Compare(.Item("InvUMID", _Row).Value, .Item("VolUMID", _Row).Value) = 0 Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Acts only on the last grid row, and only once that row has a non-empty ItemID. This stops
    ''' DataAddRow from firing for lines that are still blank.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub

        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then Exit Sub

            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' Click and Enter both start the first line of an empty grid, but only after BefDetail returns
    ''' True.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub

        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub

        DataAddRow()
    End Sub

    ''' <summary>
    ''' Lines with iLock above 0 cannot be removed: the deletion is cancelled and the user is
    ''' alerted.
    ''' </summary>
    Private Sub dgvDetail_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvDetail.UserDeletingRow
        With dgvDetail
            If .Item("iLock", e.Row.Index).Value > 0 Then
                e.Cancel = True
                JS_sShowAlert("Dòng này đã bị khóa. Do đã có Đơn hàng.", "Thông báo")
            End If
        End With
    End Sub

#End Region

#Region "Combo"

    ''' <summary>
    ''' The name from column 1 is always shown, but payment terms and delivery nation, name and
    ''' address are copied from the customer only while Status is above 1.
    ''' </summary>
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)

        If Status <= 1 Then Exit Sub

        cmbPaymentID.Text = cmbObjectID.ColValue("PaymentID")

        cmbDevNationID.Text = cmbObjectID.ColValue("NationID")
        txtDevName.Text = txtObjectName.Text
        txtDevAddress.Text = cmbObjectID.ColValue("Address")

    End Sub

    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalemanName.Text = cmbSalesmanID.ColValue(1)
    End Sub

    Private Sub nudiSQType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiSQType.ValueChanged
        txtiSQTypeName.Text = JS_fSystemListGet("iSQType", nudiSQType.Value.ToString)
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iSQStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub

    ''' <summary>
    ''' The rate is first taken from the currency's ToDayRate. If the currency equals _AP.BaseID, it
    ''' is then overridden to 1 and locked.
    ''' </summary>
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub

        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Outside editing (Status 1 or less), only the profile name is filled and the currency and
    ''' type are left unchanged.
    ''' </summary>
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)

        If Status <= 1 Then Exit Sub
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        nudiSQType.Text = cmbProfileID.ColValue("iType")
    End Sub

#End Region



    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading blocks a second click while the debt dialog is open. The dialog opens only
        ' when JS_fErrorPro returns False for the customer combo.
        If _FormLoading Then Exit Sub
        If JS_fErrorPro(cmbObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList

        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow

            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .ObjectName = txtObjectName.Text
            .DebtAcctID = "%"
            .iData = 1
            .Memo = txtMemoVN.Text

            .Is1Row = False
            .IsView = True
            .ShowDialog(Me)
        End With
        ' A form shown with ShowDialog is not disposed when it closes, so it is released
        ' explicitly here.
        _frm.Dispose()

        _FormLoading = False
    End Sub

    ''' <summary>
    ''' Builds a one-entry list from the selected customer's name and email.
    ''' </summary>
    Private Function EmailList() As List(Of Array)
        Dim _Email As New JS_EmailList
        With cmbObjectID
            _Email.Add(.ColValue("ObjectName"), .ColValue("Email"))
        End With

        Return _Email.Emails
    End Function

#Region "Bang gia"
    ''' <summary>
    ''' Reprices every line, then reruns AmtCalc from InvUnit for each row. Amounts are recomputed
    ''' even when SellPrice exits early because the price matrix is off.
    ''' </summary>
    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                SellPrice(i)
                AmtCalc("InvUnit", i)
            Next
        End With
    End Sub

    Private Sub SellPrice(ByVal _iRow As Integer)
        ' When the price matrix setting is off, this exits before SellDisc, so the discount matrix
        ' is not applied through this path either.
        If _SI.IsPriceMatrixSO = False Then Exit Sub
        Dim _SellPrice As New SellPrice
        With _SellPrice
            .OrglID = cmbOrglID.Text
            .ObjectID = cmbObjectID.Text
            .BranchID = cmbBranchID.Text
            .SellDate = cldDocumentDate.Value
        End With
        With dgvDetail
            _SellPrice.ItemID = .Item("ItemID", _iRow).Value
            _SellPrice.ColorID = .Item("ColorID", _iRow).Value
            _SellPrice.ItemSize = .Item("ItemSize", _iRow).Value
            _SellPrice.InvQty = .Item("InvQty", _iRow).Value
            ' The lookup uses currency, customer, branch, document date, item, colour, size and
            ' inventory quantity, all read before Load.
            _SellPrice.Load()

            ' The flag keeps the written price from re-entering CellValueChanged, so AmtCalc runs
            ' exactly once, explicitly. IsVolPrice decides whether the volume-unit or the
            ' inventory-unit price is filled.
            _IsCalculating = True
            If _SellPrice.IsVolPrice Then
                .Item("VolUnit", _iRow).Value = _SellPrice.VolUnit
                AmtCalc("VolUnit", _iRow)
            Else
                .Item("InvUnit", _iRow).Value = _SellPrice.InvUnit
                AmtCalc("InvUnit", _iRow)
            End If
            _IsCalculating = False

        End With

        SellDisc(_iRow)
    End Sub

    Private Sub SellDisc(ByVal _iRow As Integer)
        ' This is skipped when the discount matrix setting is off. Otherwise the looked-up
        ' percentage is written and DiscCalc recomputes the discount amount.
        If _SI.IsDiscMatrixSO = False Then Exit Sub
        Dim _Sell As New SellDisc

        With _Sell
            .ObjectID = cmbObjectID.Text
            .BranchID = cmbBranchID.Text
            .SellDate = cldDocumentDate.Value
        End With
        With dgvDetail
            _Sell.ItemID = .Item("ItemID", _iRow).Value
            _Sell.ColorID = .Item("ColorID", _iRow).Value
            _Sell.ItemSize = .Item("ItemSize", _iRow).Value
            _Sell.InvQty = .Item("InvQty", _iRow).Value
            _Sell.Load()

            _IsCalculating = True
            .Item("DiscPercent", _iRow).Value = _Sell.DiscPer
            DiscCalc("DiscPercent", _iRow)
            _IsCalculating = False
        End With

    End Sub
#End Region

    Private Sub btnCFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        Dim _frm As New AL_frmItemSelected
        If _frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            CFILoad(_frm.RowID)
        End If
    End Sub

    ''' <summary>
    ''' Loads the lines saved under the selected session ID. A Nothing or empty result leaves the
    ''' current grid untouched.
    ''' </summary>
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("SI_spSellingQuotationDetail_CFI", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        If _dt IsNot Nothing AndAlso _dt.Rows.Count > 0 Then
        Else
            Exit Sub
        End If


        ' The rows are merged into the existing detail table, with preserveChanges False, rather
        ' than replacing it. The grid is then unbound and rebound so it shows the merged rows.
        _dtD.Merge(_dt, False)

        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtD
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext

        ' JS_sDelNone runs on the ItemID column after the rebind, and LockCell then reapplies the
        ' cell locks to the loaded lines.
        JS_sDelNone(_dtD, "ItemID")

        LockCell()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Unlike CFILoad, a confirmed import replaces the whole detail table with the rows
        ' returned for JS_OutputName.
        Using _frm As New JS_frmImport(MenuID)
        If _frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            _dtD = JS_fReturnDataTable("SI_spSellingQuotationDetail_Imp", New String() {"@OutputName"}, New Object() {JS_OutputName}, True)
            dgvDetail.DataSource = _dtD

            '---- Tinh Thue VAT
            For i As Integer = 0 To dgvDetail.RowCount - 1
                ' For each imported row, VAT is computed from its VATID with the flag set, so the
                ' values it writes do not re-enter the grid handlers. LockCell(i) then locks that
                ' row.
                _IsCalculating = True
                VATCalc("VATID", i)

                LockCell(i)

                _IsCalculating = False
            Next

        End If
        End Using
    End Sub

End Class
