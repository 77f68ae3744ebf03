' Adds blank detail rows and obtains document numbers for the purchasing form, and keeps each
' detail grid row's quantities, costs, amounts, discount, excise and import tax consistent after
' one cell is edited. The recalculation is a one-way cascade: QtyCalc settles the inventory and
' volume quantities and factor, then calls BuyPrice and AmtCalc. AmtCalc then hands on to
' DiscCalc, ExciseCalc, ImpTaxCalc and finally VATCalc. Each later stage is entered with its
' percentage column, so it recomputes its amounts from the figures just updated. The column name
' passed to a method picks which value is treated as input and which are derived. Amounts are held
' in both the document currency and the base currency, converted with cmbOrglID and nudOrglRate.
Imports Cyvotor.Libs
Partial Public Class PI_frmPurchasingItem
    Inherits Cyvotor.Libs.JS_Form

#Region "交易笔数------------------------------------------------------------------------------------"

    '****************************************************************
    '交易新增一笔
    '****************************************************************
    Private Sub DataAddRow()

        ' A status above zero blocks adding rows, so only status 0 or below gets through.
        If Me.nudiStatus.Value > 0 Then Exit Sub

        '单号不为空不可以增加，避免误操作原始单据的单号错误
        If Not Me.lblPOID.Text.Equals("") Then Exit Sub
        ' Rows also cannot be added once lblIRSMRowID holds a value.
        If Not Me.lblIRSMRowID.Text.Equals("") Then Exit Sub
        JS_sDataAddRow(_dtD)
        '给栏位赋空值
        With _dtD.Rows(_dtD.Rows.Count - 1)
            ' The new row is always the last one, and its link columns are set to empty strings so
            ' it carries no references to source documents.
            .Item("SOMRowID") = ""
            .Item("PBMRowID") = ""
            .Item("POMRowID") = ""
            .Item("PODRowID") = ""
            .Item("PIMReturnID") = ""
            .Item("PIDReturnID") = ""
        End With

    End Sub

    '****************************************************************
    '交易取单号
    '****************************************************************
    Private Function AutoID() As Boolean
        ' The result becomes False only when the vendor check or automatic numbering fails.
        Dim _IsSuccess As Boolean = True
        Dim _Auto As JS_Automatic

        ' When this transaction type is not numbered automatically, the typed document ID is only
        ' validated; a True result from JS_fErrorPro means the check failed.
        If Not _Trans.IsAuto Then
            If JS_fErrorPro(Me.txtDocumentID, Me.Status, "") Then Return False
            Return True
        End If

        ' Status 3 keeps the existing document ID without requesting a new number.
        If Me.Status = 3 Then
            Return True
        End If

        ' A vendor must pass validation first because it is passed to the numbering object as
        ' ObjectID.
        If JS_fErrorPro(Me.cmbVenObjectID, Me.Status, "") Then Return False

        _Auto = New JS_Automatic
        With _Auto
            .BranchID = Me.cmbBranchID.Text
            .iData = Me.nudiData.Value
            .TransID = TransID
            .ObjectID = Me.cmbVenObjectID.Text
            .TransDate = Me.cldDocumentDate.Value
            ' On success the ID and its AutomaticText (kept in Tag) are both set. On failure both
            ' are cleared so no stale number remains.
            If .CreateID Then
                Me.txtDocumentID.Text = .DocumentID
                Me.txtDocumentID.Tag = .AutomaticText
            Else
                Me.txtDocumentID.Text = ""
                Me.txtDocumentID.Tag = ""
                _IsSuccess = False
            End If
        End With
        Return _IsSuccess

    End Function

#End Region
#Region "栏位校验件--------------------------------------------------------------------------------"

    '****************************************************************
    '数量计算
    '****************************************************************
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)

        With Me.dgvDetail
            ' Dimension items keep Factor as an editable ratio between the two quantities, and
            ' both quantities are rounded by their own unit.
            If CBool(.Item("IsDimension", _iRow).Value) Then

                Select Case _ColName
                    Case "Factor"
                        ' A changed factor recomputes InvQty from the current VolQty, e.g. VolQty
                        ' 20 with Factor 4 gives InvQty 5.
                        QtyCalc("VolQty", _iRow)

                    Case "InvQty"
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, CDec(.Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value))

                    Case "VolQty"
                        ' With matching units the factor is forced to 1 and the quantities are
                        ' made equal.
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQty", _iRow).Value))
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' A zero factor yields InvQty 0 instead of dividing.
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                            End If
                        End If
                    Case Else

                End Select
            Else
                '库存单位带出换算率
                If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                    ' Factor is refreshed from the item's unit conversion when InvQty was edited
                    ' or InvQty is still 0, so a typed factor survives once a quantity exists.
                    .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
                End If

                Select Case _ColName
                    Case "InvQty", "Factor"
                        ' VolQty = InvQty × Factor, rounded for the volume unit; e.g. 10 × 2.5
                        ' gives 25.
                        .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, CDec(.Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value))
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            ' Unlike the dimension branch, the copied quantity is not rounded
                            ' here.
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' With a fixed factor, the factor stays and InvQty is derived from it.
                            If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = 0
                                Else
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                                End If

                            Else
                                ' Without a fixed factor, an empty InvQty is filled from the
                                ' factor refreshed above. Otherwise the factor is recomputed, e.g.
                                ' VolQty 20 over InvQty 5 gives Factor 4.
                                If .Item("InvQty", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, CDec(.Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value))
                                Else
                                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value

                                End If
                            End If
                        End If

                End Select
            End If
        End With
        ' After quantities settle, the price is looked up and the amount chain is restarted from
        ' InvCost, so OrglAmtBefDisc follows the new InvQty.
        Me.BuyPrice(_iRow, False)
        AmtCalc("InvCost", _iRow)
    End Sub

    '****************************************************************
    '单价计算
    '****************************************************************
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvDetail
            Select Case _ColName
                Case "InvCost"
                    ' After InvCost drives the amount, VolCost is the amount spread over VolQty,
                    ' e.g. 100 / 25 = 4. With zero quantity the cost becomes 0 only if an amount
                    ' exists; otherwise it is left as is.
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = 0
                    End If
                ' This case mirrors the one above, deriving InvCost from the amount over InvQty.
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = 0
                    End If
                ' An edited amount rederives both unit costs.
                Case "OrglAmtBefDisc"
                    UnitCalc("InvCost", _iRow)
                    UnitCalc("VolCost", _iRow)
            End Select
        End With
    End Sub

    '****************************************************************
    '金额计算
    '****************************************************************
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvDetail
            Select Case _ColName
                Case "InvCost"
                    ' The edited cost sets the amount, and UnitCalc then derives the other unit's
                    ' cost from that amount.
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalc("InvCost", _iRow)
                Case "VolCost"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalc("VolCost", _iRow)
                Case "OrglAmtBefDisc"
                    UnitCalc("OrglAmtBefDisc", _iRow)
            End Select

            ' The base-currency amount is refreshed whichever column changed, before discount is
            ' recalculated.
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, Me.nudOrglRate.Value)
        End With
        ' Entering with DiscPercent keeps the percentage fixed and rescales the discount amount to
        ' the new total.
        DiscCalc("DiscPercent", _iRow)
    End Sub

    '****************************************************************
    '折扣率计算
    '****************************************************************
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvDetail

            Select Case _ColName
                Case "DiscPercent"
                    ' Discount is rounded to the document-currency decimals, e.g. 200 × 5 / 100 =
                    ' 10.
                    .Item("OrglAmtDisc", _iRow).Value = Math.Round(CDec(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        ' An edited discount amount sets the percentage back, and a zero amount
                        ' makes it 0.
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, Me.nudOrglRate.Value)
        End With
        ' Excise restarts from its percentage so it follows the new net amount.
        ExciseCalc("ExcisePercent", _iRow)
    End Sub

    '****************************************************************
    '消费税计算
    '****************************************************************
    Private Sub ExciseCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvDetail

            Select Case _ColName
                Case "ExcisePercent"
                    ' Excise is charged on the base net amount (before discount minus discount),
                    ' rounded to base decimals, e.g. (1000 − 100) × 10 / 100 = 90.
                    .Item("ExciseBaseAmt", _iRow).Value = Math.Round(CDec((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value) * .Item("ExcisePercent", _iRow).Value / 100), _AP.DecBase)
                    .Item("ExciseOrglAmt", _iRow).Value = JS_fBase2Orgl(Me.cmbOrglID.Text, .Item("ExciseBaseAmt", _iRow).Value, Me.nudOrglRate.Value)

                Case "ExciseOrglAmt"
                    ' The percentage is worked out against the net amount. It becomes 0 when the
                    ' net amount is zero.
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If

                    .Item("ExciseBaseAmt", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, .Item("ExciseOrglAmt", _iRow).Value, Me.nudOrglRate.Value)

                ' An edited base excise is converted to document currency first, so the percentage
                ' is measured against the document-currency net amount.
                Case "ExciseBaseAmt"
                    .Item("ExciseOrglAmt", _iRow).Value = JS_fBase2Orgl(Me.cmbOrglID.Text, .Item("ExciseBaseAmt", _iRow).Value, Me.nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value <> 0 Then
                        .Item("ExcisePercent", _iRow).Value = .Item("ExciseOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value) * 100
                    Else
                        .Item("ExcisePercent", _iRow).Value = 0
                    End If
            End Select
        End With
        ' Import tax restarts from its percentage so it includes the new excise.
        ImpTaxCalc("ImpTaxPercent", _iRow)
    End Sub

    '****************************************************************
    '海关进口关税
    '****************************************************************
    Private Sub ImpTaxCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvDetail

            Select Case _ColName
                Case "ImpTaxPercent"
                    ' The import tax base includes excise, e.g. (900 net + 90 excise) × 5 / 100 =
                    ' 49.5, rounded to base decimals.
                    .Item("ImpTaxBaseAmt", _iRow).Value = Math.Round(CDec((.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value + .Item("ExciseBaseAmt", _iRow).Value) * .Item("ImpTaxPercent", _iRow).Value / 100), _AP.DecBase)
                    .Item("ImpTaxOrglAmt", _iRow).Value = JS_fBase2Orgl(Me.cmbOrglID.Text, .Item("ImpTaxBaseAmt", _iRow).Value, Me.nudOrglRate.Value)
                Case "ImpTaxOrglAmt"
                    ' Only the before-discount amount is tested here, and a zero amount sets the
                    ' percentage to 0.
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("ImpTaxPercent", _iRow).Value = .Item("ImpTaxOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value + .Item("ExciseOrglAmt", _iRow).Value) * 100
                    Else
                        .Item("ImpTaxPercent", _iRow).Value = 0
                    End If

                    .Item("ImpTaxBaseAmt", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, .Item("ImpTaxOrglAmt", _iRow).Value, Me.nudOrglRate.Value)

                Case "ImpTaxBaseAmt"
                    .Item("ImpTaxOrglAmt", _iRow).Value = JS_fBase2Orgl(Me.cmbOrglID.Text, .Item("ImpTaxBaseAmt", _iRow).Value, Me.nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("ImpTaxPercent", _iRow).Value = .Item("ImpTaxOrglAmt", _iRow).Value / (.Item("OrglAmtBefDisc", _iRow).Value - .Item("OrglAmtDisc", _iRow).Value + .Item("ExciseOrglAmt", _iRow).Value) * 100
                    Else
                        .Item("ImpTaxPercent", _iRow).Value = 0
                    End If
            End Select
        End With
        ' The cascade always finishes by handing the row on to VATCalc with VATID.
        VATCalc("VATID", _iRow)
    End Sub

#End Region

End Class
