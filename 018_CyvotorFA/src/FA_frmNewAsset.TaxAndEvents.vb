' Keeps the money columns of each row in the asset detail grid consistent and fills linked fields
' when lookups change. A cell edit enters through dgvDetail_CellValueChanged, which hands the row
' to AmtCalc, DiscCalc, ExciseCalc, ImpTaxCalc or VATCalc. Each tax step ends by calling the next
' one, so an excise change flows into import tax and then into VAT. The shared _IsCalculating flag
' stops the grid's own change events from re-entering the chain while it writes cells. Most
' handlers do nothing while Status is 1 or below.
Imports Cyvotor.Libs
Partial Public Class FA_frmNewAsset
    Inherits JS_Form

#Region "Amount Calculate"
    ''' <summary>
    ''' Recomputes one row's excise from whichever excise column was edited. It then always
    ''' continues into import tax and VAT.
    ''' </summary>
    Private Sub ExciseCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ExcisePercent"
                    ' The local excise is the local amount after discount times the percent,
                    ' rounded to _AP.DecBase places. For example, (1000 - 100) * 10 / 100 gives
                    ' 90. The foreign figure is then converted from that result with the header
                    ' currency and rate.
                    .Item("ExciseBaseAmt", _iRow).Value = Decimal.Round((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value) * .Item("ExcisePercent", _iRow).Value / 100, _AP.DecBase)
                    .Item("ExciseOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ExciseBaseAmt", _iRow).Value, nudOrglRate.Value)

                Case "ExciseOrglAmt"
                    ' This guard checks the amount after discount. It leaves the percent at
                    ' 0 when no foreign amount has been entered.
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        ' The percent is not rounded. For example, a foreign excise of 45 on 500 -
                        ' 50 gives 10.
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
                    .Item("ExciseBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("ExciseOrglAmt", _iRow).Value, nudOrglRate.Value)

                ' A typed local excise is converted to foreign first, so the percent is derived
                ' from the converted foreign figure.
                Case "ExciseBaseAmt"
                    .Item("ExciseOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ExciseBaseAmt", _iRow).Value, nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
            End Select
        End With

        ' Import tax is always rebuilt from its current percent, whichever excise column was
        ' edited. So an excise change keeps the import-tax percent and moves its amounts.
        ImpTaxCalc("ImpTaxPercent", _iRow)
    End Sub

    ''' <summary>
    ''' Works like ExciseCalc, but the taxable amount also includes the excise, so import tax is
    ''' charged on top of excise.
    ''' </summary>
    Private Sub ImpTaxCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ImpTaxPercent"
                    ' Example: (900 + 90) * 5 / 100 = 49.5, rounded to _AP.DecBase places.
                    .Item("ImpTaxBaseAmt", _iRow).Value = Decimal.Round((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value + .Item("ExciseBaseAmt", _iRow).Value) * .Item("ImpTaxPercent", _iRow).Value / 100, _AP.DecBase)
                    .Item("ImpTaxOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ImpTaxBaseAmt", _iRow).Value, nudOrglRate.Value)

                Case "ImpTaxOrglAmt"
                    ' The percent divides the foreign import tax by the foreign amount after
                    ' discount plus the foreign excise. It becomes 0 when the foreign amount
                    ' before discount is 0.
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("ImpTaxPercent", _iRow).Value = .Item("ImpTaxOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value + .Item("ExciseOrglAmt", _iRow).Value) * 100
                    Else
                        .Item("ImpTaxPercent", _iRow).Value = 0
                    End If
                    .Item("ImpTaxBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("ImpTaxOrglAmt", _iRow).Value, nudOrglRate.Value)

                Case "ImpTaxBaseAmt"
                    .Item("ImpTaxOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ImpTaxBaseAmt", _iRow).Value, nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("ImpTaxPercent", _iRow).Value = .Item("ImpTaxOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value + .Item("ExciseOrglAmt", _iRow).Value) * 100
                    Else
                        .Item("ImpTaxPercent", _iRow).Value = 0
                    End If
            End Select
        End With

        ' VAT is always rerun through the VATID case, so every import-tax edit refreshes all six
        ' VAT columns.
        VATCalc("VATID", _iRow)
    End Sub

    ''' <summary>
    ''' Fills the local VAT columns according to which column was edited. The shared tail below then
    ''' rebuilds the foreign VAT columns from the local ones.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    ' JS_VATCalc is given the row's VAT code, with a null code turned into "", and
                    ' the local taxable amount. IsOrgl is set to False.
                    Dim objV As New JS_VATCalc
                    objV.VATID = Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' The taxable amount stacks every earlier step. For example, 900 after
                    ' discount + 90 excise + 49.5 import tax gives 1039.5.
                    objV.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value + .Item("ExciseBaseAmt", _iRow).Value + .Item("ImpTaxBaseAmt", _iRow).Value
                    objV.IsOrgl = False
                    objV.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = objV.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = objV.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = objV.AmtAftVAT

                ' A hand-typed local VAT only moves the total. The before-VAT amount is left as it
                ' was.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value

                Case "OrglAmtVAT"
                    ' A typed foreign VAT is first converted to local. The tail below then
                    ' converts it back, so the cell ends up holding the round-tripped value rather
                    ' than the typed one.
                    .Item("BaseAmtVAT", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtVAT", _iRow).Value, nudOrglRate.Value)
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value

            End Select

            ' The foreign VAT amounts are always rebuilt from the local ones, whichever column
            ' changed. A foreign VAT typed by the user has set the local one above.
            .Item("OrglAmtBefVAT", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            ' The foreign total is the sum of the two converted parts, not a conversion of the
            ' local total.
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
    End Sub
#End Region

    ''' <summary>
    ''' A rate change reprices every row by restarting each one at AmtCalc with "InvUnit".
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Me.Status <= 1 Then Return
        With dgvDetail
            ' The flag is raised so the cell writes made for each row do not re-enter the change
            ' handler. Finally lowers it even if a row throws.
            _IsCalculating = True
            Try
                For i As Integer = 0 To .RowCount - 1
                    AmtCalc("InvUnit", i)
                Next
            Finally
                _IsCalculating = False
            End Try
            ' Totals are refreshed once, after all rows are done.
            .Summary()
        End With
    End Sub

#Region "Nhap mon hoc"
    ''' <summary>
    ''' Single entry point for detail edits. Lookup columns copy their related data into the row,
    ''' and amount columns run the calculation chain for that row only.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Row-header events carry a negative column index and have no column name.
        If e.ColumnIndex < 0 Then Exit Sub
        If Me.Status <= 1 Then Return
        With dgvDetail
            If .CurrentCell Is Nothing Then Return
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                ' Writing VATID here fires this handler again for the VATID column, which runs
                ' VATCalc on the row if no calculation is in progress.
                Case "AssetID", "UserID"
                    Dim objCbx As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' A value with no matching lookup row leaves the other cells untouched.
                    If objCbx.SelectedIndex < 0 Then Exit Select
                    If _ColName.Equals("AssetID") Then
                        .Item("AssetName", e.RowIndex).Value = objCbx.ColValue("AssetName")
                        .Item("VATID", e.RowIndex).Value = objCbx.ColValue("VATID")
                        .Item("FAAcctID", e.RowIndex).Value = objCbx.ColValue("FAAcctID")
                        .Item("DepAcctID", e.RowIndex).Value = objCbx.ColValue("DepAcctID")
                        .Item("ExpAcctID", e.RowIndex).Value = objCbx.ColValue("ExpAcctID")
                        .Item("FALife", e.RowIndex).Value = objCbx.ColValue("FALife")
                    Else
                        .Item("DepartmentID", e.RowIndex).Value = objCbx.ColValue("DepartmentID")
                    End If
                Case "InvQty", "InvUnit", "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", _
                    "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", _
                    "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt", "VATID", "BaseAmtVAT", "OrglAmtVAT"

                    ' Cells written by the calculation chain raise this event again. Returning
                    ' here stops the chain from recursing into itself.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _ColName
                            Case "InvQty", "InvUnit", "OrglAmtBefDisc"
                                AmtCalc(_ColName, e.RowIndex)
                            Case "DiscPercent", "OrglAmtDisc"
                                DiscCalc(_ColName, e.RowIndex)
                            Case "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt"
                                ExciseCalc(_ColName, e.RowIndex)
                            Case "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt"
                                ImpTaxCalc(_ColName, e.RowIndex)
                            Case "VATID", "BaseAmtVAT", "OrglAmtVAT"
                                VATCalc(_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Adds a row automatically when a cell on the last row has been validated and that row already
    ''' has an AssetID. This keeps an empty row ready for entry.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Me.Status <= 1 Then Return
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' A null or empty AssetID counts as an unfinished row, so no row is added.
            If .Item("AssetID", e.RowIndex).Value Is DBNull.Value OrElse .Item("AssetID", e.RowIndex).Value = "" Then Exit Sub
            DataAddRow() 'goi add dong
        End With
    End Sub


    ''' <summary>
    ''' Click and Enter both create the first row of an empty grid once BefDetail returns True.
    ''' After that, rows come only from CellValidated.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Me.Status <= 1 Then Return
        If dgvDetail.RowCount >= 1 Then Return
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Me.Status <= 1 Then Return
        If dgvDetail.RowCount >= 1 Then Return
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub
#End Region

    ''' <summary>
    ''' The vendor name is shown in every status. The delivery and invoice defaults are copied from
    ''' the vendor only while editing.
    ''' </summary>
    Private Sub cmbVenObjectID_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles cmbVenObjectID.SelectedIndexChanged
        txtVenObjectName.Text = cmbVenObjectID.ColValue(1)
        If Me.Status <= 1 Then Return
        cmbInvObjectID.Text = cmbVenObjectID.Text
        cmbPaymentID.Text = cmbVenObjectID.ColValue("PaymentID")
        cmbDevNationID.Text = cmbVenObjectID.ColValue("NationID")
        txtDevName.Text = txtVenObjectName.Text
        txtDevAddress.Text = cmbVenObjectID.ColValue("Address")
    End Sub
    Private Sub cmbVenObjectID_DataChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles cmbVenObjectID.DataChanged
        ' The invoice-party list is reloaded whenever the vendor list's data changes.
        cmbInvObjectID.DataLoad()
    End Sub
    ''' <summary>
    ''' Copies the invoice party's invoice header, payable account, and import and non-VAT flags
    ''' into the form while editing.
    ''' </summary>
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
        If Me.Status <= 1 Then Return
        txtInvName.Text = cmbInvObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbInvObjectID.ColValue("Address")
        txtTaxCode.Text = cmbInvObjectID.ColValue("TaxCode")
        txtInvBuyer.Text = cmbInvObjectID.ColValue("Buyer")
        txtInvForm.Text = cmbInvObjectID.ColValue("InvForm")
        txtInvCode.Text = cmbInvObjectID.ColValue("InvCode")
        txtInvSeri.Text = cmbInvObjectID.ColValue("InvSeri")

        cmbDebtAcctID.Text = cmbInvObjectID.ColValue("DebtPayAcctID")

        chkIsImport.Checked = cmbInvObjectID.ColValue("IsOversea")
        chkIsNoneVAT.Checked = cmbInvObjectID.ColValue("IsNoneVAT")
    End Sub

    ''' <summary>
    ''' Like the lookups below, this one only mirrors column 1 of the selected entry into its name
    ''' box, in every status.
    ''' </summary>
    Private Sub cmbBuymanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBuymanID.SelectedIndexChanged
        txtSalemanName.Text = cmbBuymanID.ColValue(1)
    End Sub

    Private Sub cmbiData_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiData.SelectedIndexChanged
        ' When nothing is selected, the value is reset to 0 before the name is read.
        If cmbiData.SelectedIndex < 0 Then cmbiData.SelectedValue = 0
        txtiDataName.Text = cmbiData.ColValue(1)
    End Sub

    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub

    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub

End Class
