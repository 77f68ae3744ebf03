' Saves the finished-processing master grid through a stored procedure, assigns or changes the
' document number, and keeps the quantity, price, VAT and cost columns of the finished grid dgvF
' and the scrap grid dgvS consistent while a user edits a row. SaveM renumbers the rows of _dtM
' and sends every row that is not deleted through one procedure, tagged with the form's RowID as
' the session. btnID_Click either opens an ID-change dialog or falls back to AutoID, which builds
' the number from the branch, object, date and transaction settings. Each grid routine takes the
' name of the column just edited and a row index, then cascades: quantity drives amount, amount
' drives unit prices and VAT, and quantity drives cost amount and unit costs.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class OM_frmProcessingFinished
    Inherits Libs.JS_Form


#Region "Master Sub -------------------------------------"
    ''' <summary>
    ''' Returns True only if every step up to the adapter update finishes. Any exception is shown to
    ''' the user and leaves the result False.
    ''' </summary>
    Private Function SaveM() As Boolean
        SaveM = False
        Dim cmdSave As New SqlCommand
        Dim cnnSave As New SqlConnection(AP_Code.CNN())
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter


        Try


            ' Commits the cell being edited so its value reaches _dtM before the rows are read.
            dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)

            For i = 0 To _dtM.Rows.Count - 1
                With _dtM.Rows(i)

                    ' Deleted rows are skipped. They get no iRow and are never sent, because only
                    ' Added and Modified rows are selected below.
                    If .RowState = DataRowState.Deleted Then
                        Continue For
                    End If

                    ' Marking unchanged rows as Added makes every live row go through the save
                    ' procedure, not only the rows that were edited.
                    If .RowState = DataRowState.Unchanged Then
                        .SetAdded()
                    End If

                    ' i also counts deleted rows, so the numbering keeps gaps. If row 0 is deleted
                    ' and row 1 is live, row 1 is saved with iRow 2.
                    .Item("iRow") = i + 1


                    .EndEdit()
                End With
            Next
            ' 1 is ConnectionState.Open, so the connection is opened only when it is not already
            ' open.
            If cnnSave.State <> 1 Then
                cnnSave.Open()
            End If


            da.InsertCommand = cmdSave

            With da.InsertCommand
                .Connection = cnnSave
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure

                .Parameters.Clear()

                .CommandText = "PM_spProductionFinishedMTmp_Save"
                ' Each parameter is bound to a _dtM column by its source column name, so the
                ' adapter fills it from each row in turn. Only @SessionID carries a fixed value,
                ' the form's RowID.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@PFFRowID", SqlDbType.VarChar, 50, "PFFRowID")

                .Parameters.Add("@MItemID", SqlDbType.VarChar, 30, "MItemID")
                .Parameters.Add("@MColorID", SqlDbType.VarChar, 30, "MColorID")
                .Parameters.Add("@MItemSize", SqlDbType.Int, 20, "MItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                .Parameters.Add("@OffAcctID", SqlDbType.VarChar, 30, "OffAcctID")
                .Parameters.Add("@IsWrap", SqlDbType.Bit, 20, "IsWrap")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                .Parameters.AddWithValue("@SessionID", RowID)

            End With

            ' Using one command for both inserts and updates means Modified rows reach the same
            ' procedure as Added ones.
            da.UpdateCommand = da.InsertCommand

            Dim dtTmp As DataTable = _dtM.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges yields Nothing when no row is Added or Modified, for example when the
            ' grid is empty. In that case nothing is sent, but the function still returns True.
            If Not dtTmp Is Nothing Then
                da.Update(dtTmp)
            End If

            SaveM = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Disposing in Finally releases the connection whether the save succeeds or fails.
            cnnSave.Dispose()
        End Try

    End Function
#End Region

#Region "ID & Automatic Sub -----------------------------"

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' When Status is 1, the user edits the number in a dialog that starts with the current
        ' number in both fields, and the text box changes only on OK. Any other status regenerates
        ' the number through AutoID.
        If Status = 1 Then
            Dim frm As New ALL.JS_frmEntryIDChange
            With frm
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
    ''' Returns False when a required field fails the JS_fErrorPro check or when no number can be
    ''' created, and True otherwise.
    ''' </summary>
    Private Function AutoID() As Boolean

        Dim Automatic As JS_Automatic
        AutoID = True
        ' Without automatic numbering, the typed number is only validated and nothing is
        ' generated.
        If _Trans.IsAuto = False Then
            If JS_fErrorPro(txtDocumentID, Status, "") Then
                Return (False)
            Else
                Return (True)
            End If
        End If

        ' When Status is 3, the existing number is kept as it is, with no object check.
        If Status = 3 Then Return True

        ' The object must pass the check first, because it is one of the inputs to the generated
        ' number.
        If JS_fErrorPro(cmbObjectID, Status, "") Then
            Return (False)
        End If

        Automatic = New JS_Automatic
        With Automatic
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .TransID = TransID

            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value

            ' On success the number goes to Text and the generator's AutomaticText goes to Tag. On
            ' failure both are cleared.
            If .CreateID = True Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                AutoID = False
            End If
        End With

    End Function
#End Region

#Region "Grid Finished Qty Sub --------------------------"


    ''' <summary>
    ''' Recomputes one dgvF row after the column named _ColName has changed, then refreshes price,
    ''' amount with VAT, and cost, in that order.
    ''' </summary>
    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF

            'InvQty
            If _ColName.Equals("InvQty") OrElse _
                .Item("InvQty", _iRow).Value = 0 Then
                ' Editing InvQty, or having a zero InvQty, reloads Factor from the item's unit
                ' conversion, with 1 passed as the fallback. This means a hand-typed factor is
                ' overwritten whenever InvQty is edited.
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("FItemID", _iRow).Value, _
                    .Item("InvUMID", _iRow).Value, _
                    .Item("VolUMID", _iRow).Value, 1D)
            End If

            'InvQty * Factor
            Select Case _ColName
                ' The quantity in the second unit follows the first. InvQty 4 with Factor 2.5
                ' gives VolQty 10, before rounding for VolUMID.
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, _
                        .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                ' Editing VolQty works backwards. With identical units, both quantities match and
                ' Factor becomes 1. With a fixed factor, InvQty is derived (VolQty 10 and Factor
                ' 2.5 give InvQty 4), and a zero factor yields 0. Otherwise an existing InvQty is
                ' kept and the factor is recomputed (InvQty 4 and VolQty 10 give Factor 2.5).
                Case "VolQty"
                    'Neu Giong Vol ko tinh o nhay nay
                    If IsSameUMF(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1 'fixs
                    Else
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                    .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            ' While InvQty is still zero, the factor reloaded above is used to
                            ' derive it from VolQty.
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                    .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select
            ' The amount step that follows reads InvUnit, so whatever this call leaves in the row
            ' is what gets priced.
            OMPrice(_iRow, False)
            'Amt
            AmtCalcGC("InvUnit", _iRow)

            'InvCost
            CostCalcC("InvCost", _iRow)

        End With
    End Sub
    ''' <summary>
    ''' Derives the unit price for the other unit from the before-VAT amount, so both prices
    ''' describe the same total. A zero divisor gives a price of 0 instead of a division.
    ''' </summary>
    Private Sub UnitCalcGC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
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

                ' Editing the amount refreshes both unit prices. For example, amount 50 with
                ' InvQty 4 and VolQty 10 gives InvUnit 12.5 and VolUnit 5.
                Case "BaseAmtBefVAT"
                    UnitCalcGC("InvUnit", _iRow)
                    UnitCalcGC("VolUnit", _iRow)

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets the before-VAT amount from whichever unit price was edited, rounded to _AP.DecBase
    ''' decimals. It then fills in the other price and always finishes with VATCalc. Example: InvQty
    ''' 4 × InvUnit 12.5 gives 50, and with VolQty 10, VolUnit becomes 50 / 10 = 5.
    ''' </summary>
    Private Sub AmtCalcGC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(.Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value, _AP.DecBase)
                    UnitCalcGC("InvUnit", _iRow)

                Case "VolUnit"
                    .Item("BaseAmtBefVAT", _iRow).Value = Decimal.Round(.Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value, _AP.DecBase)
                    UnitCalcGC("VolUnit", _iRow)

                ' An edited amount is kept, and only the prices are derived from it.
                Case "BaseAmtBefVAT"
                    UnitCalcGC("BaseAmtBefVAT", _iRow)
            End Select
        End With
        VATCalc("BaseAmtBefVAT", _iRow)
    End Sub
    'Cau lenh thuc hien VAT
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        '_ColName   : Cot vua nhap du lieu
        With dgvF

            Select Case _ColName
                ' A change of VAT code or before-VAT amount reruns JS_VATCalc on the amount. All
                ' three amount columns take its results, so the before-VAT amount itself may be
                ' rewritten. A null VATID is passed as an empty string.
                Case "VATID", "BaseAmtBefVAT"
                    Dim VAT As New JS_VATCalc
                    VAT.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    VAT.AmtCalcVAT = .Item("BaseAmtBefVAT", _iRow).Value
                    VAT.IsOrgl = False
                    VAT.Calc()

                    .Item("BaseAmtBefVAT", _iRow).Value = VAT.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = VAT.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = VAT.AmtAftVAT

                ' A hand-edited VAT amount is kept, and only the after-VAT total is recalculated
                ' by adding it to the before-VAT amount.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value

            End Select
        End With
    End Sub

#End Region

#Region "Grid Finished Cost Sub -------------------------"


    ''' <summary>
    ''' Same scheme as UnitCalcGC, but for cost: CostAmt is divided by the quantity in the other
    ''' unit, giving 0 when that quantity is zero.
    ''' </summary>
    Private Sub UnitCalcC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvCost"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If

                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("CostAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If

                Case "CostAmt"
                    UnitCalcC("InvCost", _iRow)
                    UnitCalcC("VolCost", _iRow)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets CostAmt from the edited unit cost without rounding, unlike the sales amount, and
    ''' derives the other unit cost from it. Example: InvQty 4 × InvCost 3 gives 12, so with VolQty
    ''' 10, VolCost becomes 12 / 10 = 1.2.
    ''' </summary>
    Private Sub CostCalcC(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvF
            Select Case _ColName
                Case "InvCost" 'Tinh VolCost Cost
                    .Item("CostAmt", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalcC("InvCost", _iRow)

                Case "VolCost" 'Tinh InvCost Cost
                    .Item("CostAmt", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalcC("VolCost", _iRow)

                ' An edited CostAmt is kept, and both unit costs are derived from it.
                Case "CostAmt"
                    UnitCalcC("CostAmt", _iRow)
            End Select
        End With
    End Sub

#End Region

#Region "Grid Scrap Qty Sub -----------------------------"

    ''' <summary>
    ''' Mirrors QtyCalcF for the scrap grid dgvS and uses IsSameUMS for the unit test. It makes no
    ''' pricing call and hands the amount and cost to AmtCalcS and CostCalcS.
    ''' </summary>
    Private Sub QtyCalcS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS

            'InvQty
            If _ColName.Equals("InvQty") OrElse _
                .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("FItemID", _iRow).Value, _
                    .Item("InvUMID", _iRow).Value, _
                    .Item("VolUMID", _iRow).Value, 1D)
            End If

            'InvQty * Factor
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, _
                        .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    'Neu Giong Vol ko tinh o nhay nay
                    If IsSameUMS(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1 'fixs
                    Else
                        If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                    .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        Else
                            If .Item("InvQty", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, _
                                    .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            Else
                                .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                            End If
                        End If
                    End If
            End Select

            'Amt
            AmtCalcS("InvUnit", _iRow)

            'InvCost
            CostCalcS("InvCost", _iRow)

        End With
    End Sub
    ''' <summary>
    ''' Mirrors UnitCalcGC for dgvS. Under BaseAmtBefVAT the two prices are set in the opposite
    ''' order, which changes nothing because each one reads only the amount and a quantity.
    ''' </summary>
    Private Sub UnitGCS(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvS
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

                Case "BaseAmtBefVAT"

                    UnitGCS("VolUnit", _iRow)
                    UnitGCS("InvUnit", _iRow)

            End Select
        End With
    End Sub


#End Region


End Class
