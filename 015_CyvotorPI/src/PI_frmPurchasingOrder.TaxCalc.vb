' Recalculates the tax columns of one purchase-order detail row in a fixed chain: excise, then
' import tax, then VAT, each step feeding its amount into the next one's base. Each calculator
' takes the name of the column the user changed and derives that tax's other columns from it,
' converting between base and foreign amounts through cmbOrglID and nudOrglRate. A rate change
' reruns the row amount calculation for every row under the _IsCalculating flag, then refreshes
' the grid totals. BalAlertCheck hands detail items to an AP_ItemList and reports whether its
' alert check passed.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

''' <summary>【采购】</summary>
Partial Public Class PI_frmPurchasingOrder
    Inherits JS_Form

#Region "计算"
    ''' <summary>消费税计算</summary>
    Private Sub ExciseCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' Only the "ExcisePercent", "ExciseOrglAmt" and "ExciseBaseAmt" columns are handled; any
        ' other name changes no excise column but still reruns import tax and VAT below.
        With dgvDetail
            Select Case _ColName
                Case "ExcisePercent"
                    ' Excise is charged on the base amount after discount and rounded to
                    ' _AP.DecBase places, e.g. 1000 before discount, 100 discount and 5 percent
                    ' give 900 × 5 / 100 = 45.
                    .Item("ExciseBaseAmt", _iRow).Value = Decimal.Round((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value) * .Item("ExcisePercent", _iRow).Value / 100, _AP.DecBase)
                    .Item("ExciseOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ExciseBaseAmt", _iRow).Value, nudOrglRate.Value)
                Case "ExciseOrglAmt"
                    ' When the foreign amount after discount is zero, the percent is set to 0. It
                    ' is not derived.
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        ' The percent is recovered from the foreign amount and not rounded, e.g.
                        ' 45 on 1000 − 100 gives 5.
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
                    .Item("ExciseBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("ExciseOrglAmt", _iRow).Value, nudOrglRate.Value)
                Case "ExciseBaseAmt"
                    ' A typed base amount is converted to foreign first, so the percent below is
                    ' measured on foreign amounts as in the ExciseOrglAmt branch.
                    .Item("ExciseOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ExciseBaseAmt", _iRow).Value, nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
            End Select
        End With
        ' Excise is part of the import tax base, so import tax is always recomputed from its
        ' stored percent, which in turn reruns VAT.
        ImpTaxCalc("ImpTaxPercent", _iRow)
    End Sub

    ''' <summary>进口关税计算</summary>
    Private Sub ImpTaxCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ImpTaxPercent"
                    ' The import tax base includes the excise; with the numbers above and 10
                    ' percent, (900 + 45) × 10 / 100 = 94.5, then rounded to _AP.DecBase.
                    .Item("ImpTaxBaseAmt", _iRow).Value = Decimal.Round((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value + .Item("ExciseBaseAmt", _iRow).Value) * .Item("ImpTaxPercent", _iRow).Value / 100, _AP.DecBase)
                    .Item("ImpTaxOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("ImpTaxBaseAmt", _iRow).Value, nudOrglRate.Value)
                Case "ImpTaxOrglAmt"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        ' The percent is taken on the foreign amount after discount plus foreign
                        ' excise, mirroring the base of the ImpTaxPercent branch.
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
        ' VAT is recomputed from the row's VATID so it picks up the new excise and import tax.
        VATCalc("VATID", _iRow)
    End Sub

    ''' <summary>增值税计算</summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    ' JS_VATCalc works on base amounts here (IsOrgl False); a null VATID is passed
                    ' as "".
                    Dim VAT As New JS_VATCalc
                    VAT.VATID = Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' Continuing the example, the VAT base is 900 + 45 + 94.5 = 1039.5.
                    VAT.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value + .Item("ExciseBaseAmt", _iRow).Value + .Item("ImpTaxBaseAmt", _iRow).Value
                    VAT.IsOrgl = False
                    VAT.Calc()

                    .Item("BaseAmtBefVAT", _iRow).Value = VAT.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = VAT.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = VAT.AmtAftVAT
                Case "BaseAmtVAT", "OrglAmtVAT"
                    If _ColName = "OrglAmtVAT" Then .Item("BaseAmtVAT", _iRow).Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtVAT", _iRow).Value, nudOrglRate.Value)
                    ' A typed VAT amount leaves BaseAmtBefVAT as it was and only moves the total
                    ' after VAT.
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select

            ' Every branch ends here, so foreign amounts follow the base amounts at the current
            ' rate, except a typed OrglAmtVAT, which is kept (BaseAmtVAT was converted from it).
            .Item("OrglAmtBefVAT", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            If _ColName <> "OrglAmtVAT" Then .Item("OrglAmtVAT", _iRow).Value = Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
    End Sub
#End Region

#Region "汇率模块"
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Status <= 1 Then Exit Sub '非编辑状态
        ' The flag stays set while each row is rebuilt from InvCost and is cleared in Finally, so
        ' an exception inside AmtCalc does not leave it set.
        _IsCalculating = True
        Try
            For r As Integer = 0 To dgvDetail.RowCount - 1
                AmtCalc("InvCost", r)
            Next
        Finally
            _IsCalculating = False
        End Try
        ' Totals are refreshed once after the loop rather than per row.
        dgvDetail.Summary()
    End Sub
#End Region

#Region "预算"
    ''' <summary>提示预算不足，但是可以部分执行</summary>
    Private Function BalAlertCheck() As Boolean
        Dim AlertsSetup As New JS_IVSetup
        ' With alerts switched off the check passes without reading any rows.
        If AlertsSetup.IsAlerts = False Then Return True
        Dim apList As New AP_ItemList()
        With dgvDetail
            For r As Integer = 0 To .RowCount - 1
                ' Rows with no ItemID are skipped.
                If Funs.JS_fIsNull(.Item("ItemID", r).Value, "").Equals("") Then Continue For
                With apList
                    .StoreID = ""
                    .LocationID = ""
                    .ItemID = dgvDetail.Item("ItemID", r).Value
                    .ColorID = dgvDetail.Item("ColorID", r).Value
                    .ItemSize = dgvDetail.Item("ItemSize", r).Value
                    .InvQty = dgvDetail.Item("InvQty", r).Value
                    .VolQty = dgvDetail.Item("VolQty", r).Value
                End With
            Next
        End With
        With apList
            ' The list is keyed by this order's RowID and branch, and Del runs before Save under
            ' those values.
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = 1
            .Del()
            .Save()
        End With

        ' Returns True when AlertCheck reports False, and False when it reports True.
        Return Not apList.AlertCheck()
    End Function
#End Region
End Class
