' Per-row recalculation for a selling-item document, plus document numbering and two grid events.
' Editing a quantity, price, amount, discount, VAT or commission cell starts a one-way cascade
' over one row of dgvDetail: AmtCalc leads to DiscCalc, then VATCalc, then ComCalc, and each step
' reads the columns its predecessor just wrote. Original-currency ("Orgl") and base-currency
' ("Base") values are converted with cmbOrglID and nudOrglRate. Cost figures live in dgvAcct at
' the same row index as dgvDetail, so both grids must stay row-aligned.
Imports Cyvotor.Libs
Partial Public Class SI_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

#Region "任務"
    ''' <summary>
    ''' Returns True when the document ID is usable. With manual numbering, only txtDocumentID is
    ''' checked. With automatic numbering, a new ID is built from branch, iData, TransID, customer
    ''' and date, unless Status is 3.
    ''' </summary>
    Private Function AutoID() As Boolean
        ' The result defaults to True, so it stays True unless CreateID fails.
        AutoID = True
        If Not _Trans.IsAuto Then
            If JS_fErrorPro(txtDocumentID, Status, "") Then Return False
            Return True
        End If
        ' In Status 3 the existing ID is kept and no new number is generated.
        If Status = 3 Then Return True
        If JS_fErrorPro(cmbCusObjectID, Status, "") Then Return False
        Dim _Object As New JS_Automatic
        With _Object
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .TransID = TransID
            .ObjectID = cmbCusObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                ' Tag keeps AutomaticText alongside the visible ID. A failed CreateID clears both
                ' and reports False.
                txtDocumentID.Text = .DocumentID : txtDocumentID.Tag = .AutomaticText
            Else : txtDocumentID.Text = "" : txtDocumentID.Tag = ""
                AutoID = False
            End If
        End With
    End Function
#End Region
#Region "計算函數"
#Region "數量計算"
    ''' <summary>
    ''' Factor is VolQty per InvQty. For example, InvQty 5 with Factor 12 gives VolQty 60, rounded
    ''' for VolUMID. After quantities settle, price, amounts and cost are all recomputed.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Factor is refetched from the item and both unit IDs when InvQty is edited or when
            ' Factor is still 0.
            If _ColName.Equals("InvQty") OrElse .Item("Factor", _iRow).Value = 0 Then _
                .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
#Region "庫體數量計算"
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' With equal units, InvQty simply copies VolQty and Factor is forced to 1.
                    If IsSameUM(_iRow) Then
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                        .Item("Factor", _iRow).Value = 1
                    Else
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            ' A fixed factor of 0 sets InvQty to 0 rather than dividing by zero.
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' With a free factor, a blank InvQty is derived from the current
                            ' Factor. Otherwise Factor is re-derived instead: VolQty 30 over
                            ' InvQty 5 gives Factor 6.
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
#End Region
        End With
        SellPrice(_iRow, False)
        AmtCalc("InvUnit", _iRow)
        CostCalc("InvCost", _iRow)
    End Sub
#End Region
#Region "單價計算"
    ''' <summary>
    ''' Backs out the opposite unit price from OrglAmtBefDisc. For example, an amount of 120 over
    ''' VolQty 60 gives VolUnit 2. A zero quantity with a nonzero amount zeroes the unit; when both
    ''' are zero, the unit is left untouched.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then : .Item("VolUnit", _iRow).Value = 0
                    End If
                Case "VolUnit"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then : .Item("InvUnit", _iRow).Value = 0
                    End If
                Case "OrglAmtBefDisc" : UnitCalc("InvUnit", _iRow) : UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub
#End Region
#Region "金額計算"
    ''' <summary>
    ''' The edited side's quantity times its unit price sets OrglAmtBefDisc. For example, InvQty 5 ×
    ''' InvUnit 24 = 120, and then VolUnit = 120 / 60 = 2. The base amount is then converted from
    ''' Orgl and the discount step follows.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit" : .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value : UnitCalc("InvUnit", _iRow)
                Case "VolUnit" : .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value : UnitCalc("VolUnit", _iRow)
                Case "OrglAmtBefDisc" : UnitCalc(_ColName, _iRow)
                ' An edited base amount is converted to Orgl instead. The early exit skips the
                ' Orgl-to-Base step below, so the typed base figure is not replaced by a converted
                ' one.
                Case "BaseAmtBefDisc" : .Item("OrglAmtBefDisc", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefDisc", _iRow).Value, nudOrglRate.Value) : UnitCalc("OrglAmtBefDisc", _iRow)
                    DiscCalc("DiscPercent", _iRow)
                    Exit Sub
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        End With
        DiscCalc("DiscPercent", _iRow)
    End Sub
#End Region
#Region "折讓計算"
    ''' <summary>
    ''' A percentage edit sets the amount: 120 × 10 / 100 = 12, rounded to _AP.DecOrgl places. An
    ''' amount edit sets the percentage: 12 / 120 × 100 = 10. A zero pre-discount amount gives 0%.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100, _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else : .Item("DiscPercent", _iRow).Value = 0
                    End If
                Case "BaseAmtDisc" : .Item("OrglAmtDisc", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtDisc", _iRow).Value, nudOrglRate.Value)
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else : .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            ' BaseAmtDisc is always re-derived from OrglAmtDisc before VAT is computed.
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        VATCalc("VATID", _iRow)
    End Sub
#End Region
#Region "稅金計算"
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID" : Dim _Cal As New JS_VATCalc
                    _Cal.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' VAT is computed in base currency, with IsOrgl False, on the net amount
                    ' BaseAmtBefDisc minus BaseAmtDisc.
                    _Cal.AmtCalcVAT = (.Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value)
                    _Cal.IsOrgl = False
                    _Cal.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _Cal.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _Cal.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _Cal.AmtAftVAT
                ' A hand-edited base VAT keeps its value and only the after-VAT total is re-added.
                Case "BaseAmtVAT" : .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
                Case "OrglAmtVAT" : .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
            End Select
            ' The Orgl VAT columns are always reconverted from the base columns, and the after-VAT
            ' total is re-added from the two converted parts.
            .Item("OrglAmtBefVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
        ComCalc("ComUnit", _iRow)
    End Sub
#End Region
#Region "佣金計算"
    ''' <summary>
    ''' Commission is charged per inventory unit. For example, InvQty 5 × ComUnit 3 gives ComOrglAmt
    ''' 15, rounded to DecOrgl. Reverse edits divide by InvQty, and a zero InvQty gives ComUnit 0.
    ''' </summary>
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit" : .Item("ComOrglAmt", _iRow).Value = Decimal.Round(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value, _AP.DecOrgl)
                Case "ComOrglAmt"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else : .Item("ComUnit", _iRow).Value = 0
                    End If
                ' An edited base commission is first converted to Orgl, and then the unit is
                ' derived from it.
                Case "ComBaseAmt" : .Item("ComOrglAmt", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("ComBaseAmt", _iRow).Value, nudOrglRate.Value)
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else : .Item("ComUnit", _iRow).Value = 0
                    End If
            End Select
            ' ComBaseAmt always ends as the conversion of ComOrglAmt.
            .Item("ComBaseAmt", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("ComOrglAmt", _iRow).Value, nudOrglRate.Value)
        End With
    End Sub
#End Region
#End Region
#Region "轉換函數"
#Region "成本計算"
    ''' <summary>
    ''' Cost cells are in dgvAcct, but the quantities are read from dgvDetail at the same row index.
    ''' For example, InvQty 5 × InvCost 10 gives AmtCost 50, after which UnitCost derives VolCost.
    ''' </summary>
    Private Sub CostCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvAcct
            Select Case _ColName
                Case "InvCost" : .Item("AmtCost", _iRow).Value = dgvDetail.Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCost(_ColName, _iRow)
                Case "VolCost" : .Item("AmtCost", _iRow).Value = dgvDetail.Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCost(_ColName, _iRow)
                Case "AmtCost" : UnitCost(_ColName, _iRow)
            End Select
        End With
    End Sub
#End Region
#Region "單位成本計算"
    ''' <summary>
    ''' Each case fills the opposite unit cost from AmtCost. Unlike UnitCalc, a zero quantity always
    ''' resets the cost to 0.
    ''' </summary>
    Private Sub UnitCost(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvAcct
            Select Case _ColName
                Case "InvCost"
                    If dgvDetail.Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("AmtCost", _iRow).Value / dgvDetail.Item("VolQty", _iRow).Value
                    Else : .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If dgvDetail.Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("AmtCost", _iRow).Value / dgvDetail.Item("InvQty", _iRow).Value
                    Else : .Item("InvCost", _iRow).Value = 0
                    End If
                ' An edited total updates both unit costs, InvCost first and then VolCost.
                Case "AmtCost" : UnitCost("InvCost", _iRow)
                    UnitCost("VolCost", _iRow)
            End Select
        End With
    End Sub
#End Region
#Region "匯率變更觸發事件"
    ''' <summary>
    ''' A rate change re-runs each row from AmtCalc("InvUnit"), so base amounts, discount, VAT and
    ''' commission all follow the new rate. Totals are then refreshed with Summary.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Status <= 1 Then Exit Sub
        With dgvDetail
            For _i As Integer = 0 To .RowCount - 1
                AmtCalc("InvUnit", _i)
            Next
            .Summary()
        End With
    End Sub
#End Region
#Region "格子進入"
    ''' <summary>
    ''' On entering a LocationID cell, that column's shared combo list is reloaded for the row's
    ''' StoreID. The list is therefore rebuilt per row rather than per column.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        If Status <= 1 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _StoreID As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(CType(.Columns("LocationID"), JS_GridColComboEx), _StoreID, True)
        End With
    End Sub
#End Region
#End Region
End Class
