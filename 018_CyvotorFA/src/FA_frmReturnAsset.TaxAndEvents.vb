' Keeps each row of the dgvDetail grid consistent as amounts, discounts, excise, import tax and
' VAT are edited, and fills header fields from the selected vendor, invoice party, currency and
' profile. A cell edit enters dgvDetail_CellValueChanged, which dispatches by column to AmtCalc,
' DiscCalc, ExciseCalc, ImpTaxCalc or VATCalc. ExciseCalc ends by calling ImpTaxCalc, and
' ImpTaxCalc ends by calling VATCalc, so every tax edit also refreshes the taxes after it. The
' shared _IsCalculating flag stops the cell writes made by these methods from starting new
' dispatches. Most handlers return early while Status is 1 or lower, so they do not recompute or
' overwrite values in that state.
Imports Cyvotor.Libs

Partial Class FA_frmReturnAsset
    Inherits JS_Form

#Region "计算、验证"

#Region "Tax"

    ' 消费税
    Private Sub ExciseCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' Each case treats the edited column as the source and rebuilds the other two excise
        ' columns from it, converting between base and original currency with cmbOrglID and
        ' nudOrglRate.
        With dgvDetail
            Select Case _ColName
                Case "ExcisePercent"
                    ' Base excise is the base amount after discount times the percent, rounded to
                    ' _AP.DecBase places. For example, (1000 - 100) * 10 / 100 gives 90.
                    .Item("ExciseBaseAmt", _iRow).Value = Decimal.Round(
CDec((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value) * _
     .Item("ExcisePercent", _iRow).Value / 100),
_AP.DecBase)
                    .Item("ExciseOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text,
CDec(.Item("ExciseBaseAmt", _iRow).Value), nudOrglRate.Value)

                Case "ExciseOrglAmt"
                    ' Percent is derived from the original-currency amounts. For example, excise
                    ' 45 on 500 less 50 discount gives 10. With a zero amount after discount, the
                    ' percent is set to 0.
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / _
                            (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
                    .Item("ExciseBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text,
CDec(.Item("ExciseOrglAmt", _iRow).Value), nudOrglRate.Value)

                ' The original-currency amount is converted first, because the percent below is
                ' computed from original-currency values and uses the same zero guard as the case
                ' above.
                Case "ExciseBaseAmt"
                    .Item("ExciseOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text,
CDec(.Item("ExciseBaseAmt", _iRow).Value), nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / _
                            (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
            End Select
        End With
        ' Import tax is always recomputed from its current percent, because its base includes the
        ' excise that may have just changed.
        ImpTaxCalc("ImpTaxPercent", _iRow)
    End Sub

    ' 关税 
    Private Sub ImpTaxCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ImpTaxPercent"
                    ' The import tax base includes excise. For example, 900 after discount plus 90
                    ' excise at 5 percent gives 49.5 before rounding.
                    .Item("ImpTaxBaseAmt", _iRow).Value = Decimal.Round(
CDec((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value + _
     .Item("ExciseBaseAmt", _iRow).Value) * .Item("ImpTaxPercent", _iRow).Value / 100),
_AP.DecBase)
                    .Item("ImpTaxOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, 
CDec(.Item("ImpTaxBaseAmt", _iRow).Value), nudOrglRate.Value)

                Case "ImpTaxOrglAmt"
                    ' When OrglAmtBefDisc is 0, the percent is set to 0 and no division is done.
                    ' Otherwise the percent is import tax over the original amount after discount
                    ' plus excise, so 49.5 on 990 gives 5.
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("ImpTaxPercent", _iRow).Value = .Item("ImpTaxOrglAmt", _iRow).Value /
                            (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value +
                            .Item("ExciseOrglAmt", _iRow).Value) * 100
                    Else
                        .Item("ImpTaxPercent", _iRow).Value = 0
                    End If
                    .Item("ImpTaxBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, 
CDec(.Item("ImpTaxOrglAmt", _iRow).Value), nudOrglRate.Value)

                Case "ImpTaxBaseAmt"
                    .Item("ImpTaxOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, 
CDec(.Item("ImpTaxBaseAmt", _iRow).Value), nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("ImpTaxPercent", _iRow).Value = .Item("ImpTaxOrglAmt", _iRow).Value /
(.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value + .Item("ExciseOrglAmt", _iRow).Value) * 100
                    Else
                        .Item("ImpTaxPercent", _iRow).Value = 0
                    End If
            End Select
        End With
        ' VAT is always recomputed from the row's VAT code, because its base includes both excise
        ' and import tax.
        VATCalc("VATID", _iRow)
    End Sub

    ' 增值税
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    ' A null VATID becomes an empty string. The VAT base is the base amount after
                    ' discount plus excise plus import tax, and JS_VATCalc fills the before-VAT,
                    ' VAT and after-VAT amounts that are copied into the row.
                    Dim oVATCalc As New JS_VATCalc
                    oVATCalc.VATID = CStr(Funs.JS_fIsNull(dgvDetail.Item("VATID", _iRow).Value, ""))
                    oVATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value +
                    .Item("ExciseBaseAmt", _iRow).Value + .Item("ImpTaxBaseAmt", _iRow).Value)
                    oVATCalc.IsOrgl = False
                    oVATCalc.Calc()

                    .Item("BaseAmtBefVAT", _iRow).Value = oVATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = oVATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = oVATCalc.AmtAftVAT

                ' A hand-edited base VAT keeps BaseAmtBefVAT and only updates the total.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + _
                        .Item("BaseAmtVAT", _iRow).Value

                Case "OrglAmtVAT"
                    ' An original-currency VAT edit is converted to base first, so the base
                    ' columns remain the source for the step below.
                    .Item("BaseAmtVAT", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text,
CDec(.Item("OrglAmtVAT", _iRow).Value), nudOrglRate.Value)
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + _
                        .Item("BaseAmtVAT", _iRow).Value

            End Select

            ' In every case, the three original-currency VAT columns are rebuilt from the base
            ' columns. An edited OrglAmtVAT is therefore replaced by the converted value of its
            ' own base conversion.
            .Item("OrglAmtBefVAT", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, 
CDec(.Item("BaseAmtBefVAT", _iRow).Value), nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, 
CDec(.Item("BaseAmtVAT", _iRow).Value), nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + _
                .Item("OrglAmtVAT", _iRow).Value
        End With

    End Sub

#End Region


    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object,
ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        ' While Status is 1 or lower, a rate change does not touch the grid.
        If Status <= 1 Then Return
        With dgvDetail
            ' Each row is recalculated from "InvUnit" with the flag set, so the cell writes do not
            ' re-enter the CellValueChanged dispatch. Finally clears the flag even if a
            ' calculation throws.
            _IsCalculating = True
            Try
                For I As Integer = 0 To .RowCount - 1
                    AmtCalc("InvUnit", I)
                Next
            Finally
                _IsCalculating = False
            End Try
            ' Summary runs once, after all rows have been recalculated.
            .Summary()
        End With
    End Sub

#End Region

    Private Sub dgvDetail_CellValueChanged(ByVal sender As System.Object,
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' A negative column index means a row-level change, and there is no column to dispatch on.
        If e.ColumnIndex < 0 Then Return  '如果是行事件，退出
        If Status <= 1 Then Return
        With dgvDetail
            ' With no current cell, such as while the grid is being filled, no calculation runs.
            If .CurrentCell Is Nothing Then Return
            Dim ColumnName As String = .Columns(e.ColumnIndex).Name

            Select Case ColumnName
                Case "InvQty", "InvUnit", "OrglAmtBefDisc",
                "DiscPercent", "OrglAmtDisc",
                "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt",
                "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt",
                "VATID", "BaseAmtVAT", "OrglAmtVAT"

                    ' The calculation methods write cells of the same row, and each write raises
                    ' this event again. Without this check, every write would restart a cascade
                    ' from the written column.
                    If _IsCalculating Then Return
                    _IsCalculating = True
                    Try

                        Select Case ColumnName
                            Case "InvQty", "InvUnit", "OrglAmtBefDisc"
                                AmtCalc(ColumnName, e.RowIndex)
                            Case "DiscPercent", "OrglAmtDisc"
                                DiscCalc(ColumnName, e.RowIndex)
                            Case "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt"
                                ExciseCalc(ColumnName, e.RowIndex)
                            Case "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt"
                                ImpTaxCalc(ColumnName, e.RowIndex)
                            Case "VATID", "BaseAmtVAT", "OrglAmtVAT"
                                VATCalc(ColumnName, e.RowIndex)
                        End Select

                    Finally
                        ' The flag is cleared in Finally, so one failed calculation does not block
                        ' all later edits.
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

#Region "PartCode"

    Private Sub cmbVenObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVenObjectID.SelectedIndexChanged
        ' The name display updates in every state, but the dependent header defaults below are
        ' only copied when Status is above 1.
        txtVenObjectName.Text = cmbVenObjectID.ColValue(1)
        If Status <= 1 Then Return
        ' The invoice party, payment term, delivery nation, name and address default to the
        ' vendor's values.
        cmbInvObjectID.Text = cmbVenObjectID.Text
        cmbPaymentID.Text = CStr(cmbVenObjectID.ColValue("PaymentID"))
        cmbDevNationID.Text = CStr(cmbVenObjectID.ColValue("NationID"))
        txtDevName.Text = txtVenObjectName.Text
        txtDevAddress.Text = cmbVenObjectID.ColValue("Address")
    End Sub

    Private Sub cmbVenObjectID_DataChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVenObjectID.DataChanged
        ' The invoice party list is reloaded whenever the vendor list's data changes.
        cmbInvObjectID.DataLoad()
    End Sub

    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue(1)
        If Status <= 1 Then Return
        txtInvName.Text = cmbInvObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbInvObjectID.ColValue("Address")
        ' The invoice name, address, tax code and invoice details come from the selected invoice
        ' party's row.
        txtTaxCode.Text = cmbInvObjectID.ColValue("TaxCode")

        txtInvBuyer.Text = cmbInvObjectID.ColValue("Buyer")
        txtInvForm.Text = cmbInvObjectID.ColValue("InvForm")
        txtInvCode.Text = cmbInvObjectID.ColValue("InvCode")
        txtInvSeri.Text = cmbInvObjectID.ColValue("InvSeri")

        cmbDebtAcctID.Text = CStr(cmbInvObjectID.ColValue("DebtPayAcctID"))
        ' The import and no-VAT flags come from the party's IsOversea and IsNoneVAT columns.
        chkIsImport.Checked = CBool(cmbInvObjectID.ColValue("IsOversea"))
        chkIsNoneVAT.Checked = CBool(cmbInvObjectID.ColValue("IsNoneVAT"))
    End Sub

    Private Sub cmbBuymanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBuymanID.SelectedIndexChanged
        txtSalemanName.Text = cmbBuymanID.ColValue(1)
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        ' The display name is looked up in the system list group "iData", keyed by the numeric
        ' value as text. The two handlers below follow the same pattern.
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString())
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = Funs.JS_fSystemListGet("iApp", nudiApp.Value.ToString())
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = Funs.JS_fSystemListGet("iGJStatus", nudiStatus.Value.ToString())
    End Sub

    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Return
        ' Setting the rate raises nudOrglRate.ValueChanged, which recalculates every grid row at
        ' the new rate.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        ' The base currency always uses a rate of 1 with the rate box locked. For any other
        ' currency, the rate can be edited.
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True

        End If
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Return
        ' Choosing a profile copies its defaults into the header: data type, no-VAT flag,
        ' currency, tax accounts, job, cost and analysis codes.
        nudiData.Value = cmbProfileID.ColValue("iData")
        chkIsNoneVAT.Checked = cmbProfileID.ColValue("IsNoneVAT")
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")
        cmbTAXImpAcctID.Text = cmbProfileID.ColValue("AcctID1")
        cmbVATImpAcctID.Text = cmbProfileID.ColValue("AcctID2")
        cmbExciseAcctID.Text = cmbProfileID.ColValue("AcctID3")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

#End Region

#Region "Asset"

    Private Sub btnFAB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFAB.Click
        ' The asset picker opens only when BefDetail returns True.
        If Not BefDetail() Then Return
        ' The dialog is filtered by the vendor and gets the form's MenuAllow. Only an OK result
        ' loads the chosen RowID through LoadFAB, and Using disposes the dialog on every path.
        Using Form As New FA_frmReturnAssetFAB
        With Form
            .ObjectID = cmbVenObjectID.Text
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadFAB(.RowID)
            End If
        End With
        End Using
    End Sub

#End Region ' Asset

End Class
