' Keeps each row of three grids (dgvF, dgvS, dgvM) consistent after one cell changes, given the
' edited column name and the row index. For dgvF and dgvS a chain runs from quantity to amount to
' VAT: the Qty method reconciles InvQty, VolQty and Factor, the Amt method rebuilds BaseAmtBefVAT
' and unit prices, and the VAT method splits the amount into before-VAT, VAT and after-VAT cells.
' The F chain also calls OMPrice and back-fills the other unit's price, which the S chain does
' only when the amount itself is edited. QtyCalcM only reconciles quantities and goes no further.
Imports DevComponents.DotNetBar
Imports Cyvotor.Libs
Imports Cyvotor.ALL


Partial Public Class OM_frmProcessingOrder
    Inherits Libs.JS_Form

#Region "事件"

    ''' <summary>
    ''' Reconciles inventory and volume quantities on dgvF. For example, with InvQty 10 and Factor
    ''' 2.5, editing InvQty sets VolQty to 25, rounded by JS_fQtyRound for VolUMID.
    ''' </summary>
    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvF
            ' The factor is reloaded from the unit conversion only when InvQty is the edited
            ' column or is still zero. Once InvQty has a value, a factor derived from VolQty edits
            ' survives.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("FItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When both units are the same, the quantities are copied and the factor is
                    ' forced to 1.
                    If IsSameUMF(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' With a fixed factor, InvQty is derived from VolQty. A zero factor yields
                        ' InvQty 0 instead of a division.
                        If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' Without a fixed factor, an empty InvQty is derived from the factor.
                            ' Otherwise InvQty is kept and the factor is recomputed unrounded:
                            ' InvQty 4 and VolQty edited to 10 give Factor 2.5.
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
            ' Runs after the quantities are final. The amount is then rebuilt from InvQty ×
            ' InvUnit, so a quantity change keeps the inventory unit price and changes the amount.
            OMPrice(_iRow)
            AmtCalcF("InvUnit", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Derives one unit price from BaseAmtBefVAT after the other was used. Editing InvUnit
    ''' refreshes VolUnit, and the reverse; amount 100 with VolQty 25 gives VolUnit 4. A zero
    ''' quantity gives a zero price, not a division.
    ''' </summary>
    Private Sub UnitCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvF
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
                ' An edited amount refreshes both unit prices through the two cases above.
                Case "BaseAmtBefVAT"
                    UnitCalcF("InvUnit", _iRow)
                    UnitCalcF("VolUnit", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sets BaseAmtBefVAT from the edited unit price times its matching quantity, rounded to
    ''' _AP.DecBase places. For example, 10 × 3.4567 with DecBase 2 gives 34.57. It then back-fills
    ''' the other unit price from the new amount.
    ''' </summary>
    Private Sub AmtCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvF
            Select Case _ColName
                Case "InvUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(CDec(.Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value), _AP.DecBase)
                    UnitCalcF("InvUnit", _iRow)
                Case "VolUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(CDec(.Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value), _AP.DecBase)
                    UnitCalcF("VolUnit", _iRow)
                Case "BaseAmtBefVAT"
                    UnitCalcF("BaseAmtBefVAT", _iRow)
            End Select
        End With
        ' Runs for every column name, so VAT always follows the amount even when no Select case
        ' matched.
        VATCalcF("BaseAmtBefVAT", _iRow)
    End Sub

    ''' <summary>
    ''' Recomputes VAT for one dgvF row. A VATID or amount change goes through JS_VATCalc with
    ''' IsOrgl False, and a null VATID is passed as an empty string. All three amount cells are
    ''' overwritten from the calculator's results, including BaseAmtBefVAT.
    ''' </summary>
    Private Sub VATCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvF
            Select Case _ColName
                Case "VATID", "BaseAmtBefVAT"
                    Dim _VATCalc As New Libs.JS_VATCalc
                    _VATCalc.VATID = Libs.Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefVAT", _iRow).Value)
                    _VATCalc.IsOrgl = False
                    _VATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VATCalc.AmtAftVAT
                ' A hand-edited VAT amount bypasses the calculator. Only the after-VAT total is
                ' resummed, so BaseAmtBefVAT and BaseAmtVAT stay as entered.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same quantity rules as QtyCalcF, applied to dgvS with IsSameUMS. No OMPrice call is made,
    ''' and the amount is then rebuilt from InvQty × InvUnit.
    ''' </summary>
    Private Sub QtyCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvS
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("FItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    If IsSameUMS(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
            AmtCalcS("InvUnit", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Handles only an edited amount. It derives both unit prices from BaseAmtBefVAT and gives zero
    ''' where the matching quantity is zero. Any other column name leaves the row unchanged.
    ''' </summary>
    Private Sub UnitCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvS
            Select Case _ColName
                Case "BaseAmtBefVAT"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolUnit", _iRow).Value = 0
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Unlike AmtCalcF, a unit price edit recomputes only BaseAmtBefVAT, so the other unit price is
    ''' not back-filled. Only an amount edit refreshes both prices.
    ''' </summary>
    Private Sub AmtCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvS
            Select Case _ColName
                Case "InvUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(CDec(.Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value), _AP.DecBase)
                Case "VolUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(CDec(.Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value), _AP.DecBase)
                Case "BaseAmtBefVAT"
                    UnitCalcS("BaseAmtBefVAT", _iRow)
            End Select
        End With
        ' As in the F chain, VAT is recomputed whatever column started the call.
        VATCalcS("BaseAmtBefVAT", _iRow)
    End Sub

    ''' <summary>
    ''' Mirrors VATCalcF for dgvS. A VATID or amount change rewrites all three amount cells from
    ''' JS_VATCalc, while a VAT edit only resums the after-VAT total.
    ''' </summary>
    Private Sub VATCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvS
            Select Case _ColName
                Case "VATID", "BaseAmtBefVAT"
                    Dim _VATCalc As New Libs.JS_VATCalc
                    _VATCalc.VATID = Libs.Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VATCalc.AmtCalcVAT = CDec(.Item("BaseAmtBefVAT", _iRow).Value)
                    _VATCalc.IsOrgl = False
                    _VATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VATCalc.AmtAftVAT
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Applies the same quantity reconciliation to dgvM. The factor is looked up by MItemID and the
    ''' same-unit test is IsSameUMM. Unlike the F and S versions, it does not continue into price,
    ''' amount or VAT, so those cells keep their values.
    ''' </summary>
    Private Sub QtyCalcM(ByVal _ColName As String, ByVal _iRow As Integer)
        With Me.dgvM
            ' The factor is reloaded from the unit conversion when InvQty is edited or still zero,
            ' as in the other grids.
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("MItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    If IsSameUMM(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
        End With
    End Sub

#End Region

End Class
