' Runs a dialog for editing the component rows of one parent line in a shared sales detail table.
' Load copies the parent item's values into the header controls, sets up the grid and shows only
' the rows whose iItem is 0 and whose PRowID equals RowID. Editing a cell starts a recalculation
' chain: quantity, then price lookup, amount, unit prices, discount, VAT and commission, each step
' calling the next. _IsLoading stops the values written by that chain from starting the change
' handler again. Save accepts the table's changes and Close rejects them, and the caller reads
' DialogResult to learn which one happened.
Imports Cyvotor.Libs
Public Class SI_frmSellingItemCZS
    Public Property DataDetail As DataTable
    Public Property ObjectID As String
    Public Property BranchID As String
    Public Property SellDate As Date
    Public Property OrglID As String
    Public Property OrglRate As Decimal

    Public Property ItemID As String
    Public Property ItemName As String
    Public Property InvUMID As String
    Public Property VolUMID As String
    Public Property ColorID As String
    Public Property DLength As Decimal
    Public Property DWidth As Decimal
    Public Property InvQty As Decimal
    Public Property VolQty As Decimal
    Public Property CostAcctID As String
    Public Property SaleAcctID As String
    Public Property DiscAcctID As String
    Public Property InvAcctID As String
    Public Property StoreID As String

    ''' <summary>
    ''' _AP supplies the decimal count used to round original-currency amounts, and _SI supplies the
    ''' price and discount matrix switches that gate lookups and column locking.
    ''' </summary>
    Dim _AP As New JS_APSetup
    Dim _SI As New JS_SISetup
    ''' <summary>
    ''' Set while code writes grid values, so CellValueChanged ignores those writes instead of
    ''' starting the recalculation chain again.
    ''' </summary>
    Dim _IsLoading As Boolean

    ''' <summary>
    ''' Copies the parent item into the header controls before building the grid, then loads the
    ''' rows that belong to RowID.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtItemID.Text = ItemID
        txtItemName.Text = ItemName
        txtColorID.Text = ColorID
        txtInvUMID.Text = InvUMID
        txtVolUMID.Text = VolUMID
        nudInvQty.Value = InvQty
        nudVolQty.Value = VolQty
        GridItem()
        DataLoadS(RowID)
    End Sub
    ''' <summary>
    ''' Builds the grid columns, fills the item, store and VAT combo lists, and may lock the price
    ''' and discount columns.
    ''' </summary>
    Private Sub GridItem()
        dgvDetail.Dock = DockStyle.Fill

        '====LOAD CAC HE THONG
        Dim _ColMN As New JS_GridCol("SIPAS", dgvDetail) ' MAIN COL

        '-----------------------------------------
        '1. Chi Tiet
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext

            .CreatePanel()
        End With
        '----Items
        DataLoad.JS_sItemList(CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx), 10)
        '----Stores
        ComboCF.JS_sCFStoreList(CType(dgvDetail.Columns("StoreID"), JS_GridColComboEx), "(iStore IN (9))", False, True, True)
        '----VATs
        ComboCF.JS_sCFVATList(CType(dgvDetail.Columns("VATID"), JS_GridColComboEx), "(IsOutput=1)", True)

        ' Price columns become read-only only when the SI price matrix is on and the price is
        ' locked, unless the user is an admin or CanAP is True.
        If _SI.IsPriceMatrixSI AndAlso _SI.IsLockedPrice AndAlso Not Libs.Common.JS_IsAdmin AndAlso Not CanAP Then
            With dgvDetail
                .Columns("InvUnit").ReadOnly = True
                .Columns("InvUnit").HeaderCell.Tag = "T"

                .Columns("VolUnit").ReadOnly = True
                .Columns("VolUnit").HeaderCell.Tag = "T"

                .Columns("OrglAmtBefDisc").ReadOnly = True
                .Columns("OrglAmtBefDisc").HeaderCell.Tag = "T"

                .Columns("BaseAmtBefDisc").ReadOnly = True
                .Columns("BaseAmtBefDisc").HeaderCell.Tag = "T"
            End With
        End If
        ' The same rule applies to the discount columns, using the discount matrix and discount
        ' lock switches.
        If _SI.IsDiscMatrixSI AndAlso _SI.IsLockedDisc AndAlso Not Libs.Common.JS_IsAdmin AndAlso Not CanAP Then
            With dgvDetail
                .Columns("DiscPercent").ReadOnly = True
                .Columns("DiscPercent").HeaderCell.Tag = "T"

                .Columns("OrglAmtDisc").ReadOnly = True
                .Columns("OrglAmtDisc").HeaderCell.Tag = "T"

                .Columns("BaseAmtDisc").ReadOnly = True
                .Columns("BaseAmtDisc").HeaderCell.Tag = "T"
            End With
        End If
    End Sub
    Private Sub DataLoadS(ByVal _PRowID As String)
        '---Load Detail
        If DataDetail Is Nothing Then

        Else
            'Reset Detail Data
            _IsLoading = True

            ' Committing pending changes first marks a baseline, so that RejectChanges on Close
            ' undoes only edits made after this point. This acts on the whole table, not just the
            ' filtered rows.
            DataDetail.AcceptChanges()
            Dim _dtView As New DataView
            ' Keeps only rows with iItem 0 whose PRowID matches the parent. A null PRowID is
            ' compared as an empty string, so it never matches a non-empty parent id.
            Dim _dtDetail = From row In DataDetail Where row.Field(Of Byte)("iItem") = 0 AndAlso Funs.JS_fIsNull(row.Field(Of Object)("PRowID"), "").Equals(_PRowID) Select row

            _dtView = _dtDetail.AsDataView
            dgvDetail.DataSource = _dtView
            _IsLoading = False

            '-----State
            Status = 2
            ' From here Status is 2, which the grid event handlers require before they add rows or
            ' recalculate.
            JS_ActionBar1.SaveEnable = True
            JS_ActionBar1.CloseEnable = True


        End If
    End Sub
    ''' <summary>
    ''' Appends a new row to the shared table and seeds it with the parent's context: color,
    ''' dimensions, GL accounts and store. It also links the row to the parent through PRowID. The
    ''' new row is taken to be the last row of the table after JS_sDataAddRow returns.
    ''' </summary>
    Private Sub DataAddRow()
        Dim _dt As DataTable = DataDetail
        Subs.JS_sDataAddRow(_dt)
        DataDetail = _dt
        Dim _dr As DataRow
        _dr = DataDetail.Rows(DataDetail.Rows.Count - 1)
        _dr("PRowID") = RowID
        _dr("SOMRowID") = ""
        _dr("SODRowID") = ""

        _dr("ColorID") = ColorID
        _dr("Length") = DLength
        _dr("Width") = DWidth

        _dr("CostAcctID") = CostAcctID
        _dr("SaleAcctID") = SaleAcctID
        _dr("DiscAcctID") = DiscAcctID
        _dr("InvAcctID") = InvAcctID
        _dr("StoreID") = StoreID


        _dr = Nothing
    End Sub
    ''' <summary>
    ''' Adds a new row only when the last grid row is validated and already has an ItemID. This
    ''' keeps one blank trailing row available for entry without piling up empty rows.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then
            Exit Sub
        End If
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then
                Exit Sub
            End If
            ' The empty Then branch lets a filled ItemID fall through to DataAddRow. A null or
            ' empty ItemID exits instead.
            If Not .Item("ItemID", e.RowIndex).Value Is DBNull.Value AndAlso Not .Item("ItemID", e.RowIndex).Value = "" Then
            Else
                Exit Sub
            End If
            DataAddRow()
        End With
    End Sub
    ''' <summary>
    ''' Click and Enter both add the first row when the grid is empty, so the user has a row to type
    ''' into.
    ''' </summary>
    Private Sub dgvDetail_Click(sender As Object, e As EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then
            Exit Sub
        End If
        'Add Row
        With dgvDetail
            If .RowCount >= 1 Then
                Exit Sub
            End If
            DataAddRow()
        End With
    End Sub
    Private Sub dgvDetail_Enter(sender As Object, e As EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then
            Exit Sub
        End If
        'Add Row
        With dgvDetail
            If .RowCount >= 1 Then
                Exit Sub
            End If
            DataAddRow()
        End With
    End Sub
    ''' <summary>
    ''' Sends each edited column to its calculation routine. Any runtime error goes to ErrorHandler.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        On Error GoTo ErrorHandler
        If e.ColumnIndex < 0 Then
            Exit Sub
        End If
        If Status <= 1 Then
            Exit Sub
        End If
        Dim _ColName As String
        Dim _ColItem As JS_GridColComboEx
        With dgvDetail
            If .CurrentCell Is Nothing Then
                Exit Sub
            End If

            _ColName = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                ' The ItemID branch does not check _IsLoading. Choosing an item always reloads its
                ' attributes, quantities and price.
                Case "ItemID"
                    _ColItem = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If _ColItem.SelectedIndex < 0 Then
                        Exit Select
                    End If
                    .Item("ItemName", e.RowIndex).Value = _ColItem.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _ColItem.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _ColItem.ColValue("VolUMID")

                    ' The item's default store is used only when the form got no StoreID from the
                    ' caller.
                    If StoreID.Equals("") Then
                        .Item("StoreID", e.RowIndex).Value = _ColItem.ColValue("StoreID")
                    End If

                    .Item("VATID", e.RowIndex).Value = _ColItem.ColValue("OutVATID")

                    .Item("iItem", e.RowIndex).Value = _ColItem.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _ColItem.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _ColItem.ColValue("IsSize")

                    .Item("IsFixedFactor", e.RowIndex).Value = _ColItem.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _ColItem.ColValue("Factor")
                    ' Factor becomes read-only once it has been filled from the item.
                    .Item("Factor", e.RowIndex).ReadOnly = True

                    'Quantity
                    Select Case .Item("InvUMID", e.RowIndex).Value
                        Case InvUMID
                            .Item("InvQty", e.RowIndex).Value = InvQty
                            .Item("VolQty", e.RowIndex).Value = InvQty

                        Case "M", "MD"
                            ' Uses the perimeter of the parent's dimensions times VolQty, divided
                            ' by 1000. For example, length 600, width 400 and VolQty 3 give
                            ' (600+400)*2*3/1000 = 6.
                            .Item("InvQty", e.RowIndex).Value = ((DLength + DWidth) * 2 * VolQty) / 1000
                            .Item("VolQty", e.RowIndex).Value = ((DLength + DWidth) * 2 * VolQty) / 1000
                        Case "CAI"
                            ' Four units per parent volume unit, so VolQty 3 gives 12.
                            .Item("InvQty", e.RowIndex).Value = VolQty * 4
                            .Item("VolQty", e.RowIndex).Value = VolQty * 4
                    End Select
                    'Charge
                    SellPrice(e.RowIndex, False)

                Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc", "VATID", "OrglAmtVAT", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                    ' Returning here blocks re-entry while a calculation is writing other cells.
                    ' The flag is raised for the duration of the chosen routine.
                    If _IsLoading Then Exit Sub
                    _IsLoading = True
                    Select Case _ColName
                        Case "Factor", "InvQty", "VolQty"
                            'Quantity
                            QtyCalc(_ColName, e.RowIndex)
                        Case "InvUnit", "VolUnit", "OrglAmtBefDisc", "BaseAmtBefDisc"
                            'Amount
                            AmtCalc(_ColName, e.RowIndex)
                        Case "DiscPercent", "OrglAmtDisc", "BaseAmtDisc"
                            'Discount
                            DiscCalc(_ColName, e.RowIndex)
                        Case "VATID", "OrglAmtVAT", "BaseAmtVAT"
                            'VAT
                            VATCalc(_ColName, e.RowIndex)
                        Case "ComUnit", "ComOrglAmt"
                            'COM
                            ComCalc(_ColName, e.RowIndex)
                    End Select
                    _IsLoading = False
            End Select
        End With
        Exit Sub
ErrorHandler:
        ' Clears the flag so an error in the middle of a calculation does not leave every later
        ' edit ignored.
        _IsLoading = False
        Subs.JS_sShowAlert(Err.Description, "Thông báo")
    End Sub
    ''' <summary>
    ''' Keeps InvQty, VolQty and Factor consistent, then reprices the row and recalculates the
    ''' amount from InvUnit.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            'Set Factor
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    ' VolQty = InvQty × Factor, rounded for the volume unit. For example, 5 × 2.5
                    ' gives 12.5 before rounding.
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When VolQty is edited, InvQty takes its rounded value and Factor is reset to
                    ' 1.
                    .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                    .Item("Factor", _iRow).Value = 1
            End Select
        End With

        'Charge
        SellPrice(_iRow, False)

        ' Quantity can change the looked-up price, because SellPrice passes InvQty. The amount is
        ' then rebuilt from the inventory unit price.
        AmtCalc("InvUnit", _iRow)

    End Sub
    ''' <summary>
    ''' Derives one unit price from the pre-discount amount. For example, an amount of 1,200 with
    ''' VolQty 4 gives VolUnit 300. A zero quantity with a nonzero amount sets the unit price to 0.
    ''' A zero quantity with a zero amount leaves it unchanged.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = 0
                    End If
                Case "VolUnit"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    ElseIf .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = 0
                    End If
                ' An edited amount refreshes both unit prices.
                Case "OrglAmtBefDisc"
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the pre-discount amount from the edited price or amount, converts it between the
    ''' original and base currency, and always ends by recalculating the discount.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                    UnitCalc("InvUnit", _iRow)
                Case "VolUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value
                    UnitCalc("VolUnit", _iRow)
                Case "OrglAmtBefDisc"
                    UnitCalc("OrglAmtBefDisc", _iRow)
                Case "BaseAmtBefDisc"
                    .Item("OrglAmtBefDisc", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtBefDisc", _iRow).Value, OrglRate)
                    UnitCalc("OrglAmtBefDisc", _iRow)
                    ' Skips the conversion from original to base currency, so the base amount the
                    ' user typed is not replaced by a converted value.
                    GoTo L1
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("OrglAmtBefDisc", _iRow).Value, OrglRate)
        End With
L1:
        'Calc discount
        DiscCalc("DiscPercent", _iRow)
    End Sub
    ''' <summary>
    ''' Keeps the discount percentage and discount amounts in step, then always recalculates VAT.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    ' For example, an amount of 1,000,000 at 5% gives 50,000, rounded to
                    ' _AP.DecOrgl decimals.
                    .Item("OrglAmtDisc", _iRow).Value = Math.Round(CDec(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
L1:
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        ' The reverse direction: 50,000 / 1,000,000 × 100 = 5. A zero pre-discount
                        ' amount gives 0%.
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
                Case "BaseAmtDisc"
                    .Item("OrglAmtDisc", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtDisc", _iRow).Value, OrglRate)
                    ' Jumps into the OrglAmtDisc branch to derive the percentage. Afterwards,
                    ' execution still reaches the base conversion below.
                    GoTo L1
            End Select
            .Item("BaseAmtDisc", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("OrglAmtDisc", _iRow).Value, OrglRate)
        End With
        'Calc VAT
        VATCalc("VATID", _iRow)
    End Sub
    ''' <summary>
    ''' Computes VAT on the base amount after discount and mirrors the results into the original
    ''' currency, then always recalculates commission.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim _VAT As New JS_VATCalc
                    _VAT.VATID = Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' The taxable amount is base before discount minus base discount. For example,
                    ' 1,000,000 − 50,000 = 950,000 goes to JS_VATCalc as a base-currency value.
                    _VAT.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _VAT.IsOrgl = False
                    _VAT.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _VAT.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VAT.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VAT.AmtAftVAT
                ' A typed base VAT only updates the after-VAT total. It still falls through to the
                ' conversion to original currency below.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
                Case "OrglAmtVAT"
                    .Item("BaseAmtVAT", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("OrglAmtVAT", _iRow).Value, OrglRate)
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
                    .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
                    ' Skips the conversion from base to original currency, so the original VAT the
                    ' user typed is kept.
                    GoTo L1
            End Select

            'Calc Orgl
            .Item("OrglAmtBefVAT", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtBefVAT", _iRow).Value, OrglRate)
            .Item("OrglAmtVAT", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtVAT", _iRow).Value, OrglRate)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
L1:
        'Calc Commission
        ComCalc("ComUnit", _iRow)

    End Sub
    ''' <summary>
    ''' Keeps commission per inventory unit and commission amount in step, then refreshes the base
    ''' commission from the original amount.
    ''' </summary>
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit"
                    ' For example, InvQty 10 × ComUnit 2,500 = 25,000, rounded to _AP.DecOrgl
                    ' decimals.
                    .Item("ComOrglAmt", _iRow).Value = Math.Round(CDec(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value), _AP.DecOrgl)
                Case "ComOrglAmt"
L1:
                    ' A zero InvQty sets the commission unit to 0 instead of dividing.
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("ComUnit", _iRow).Value = 0
                    End If
                Case "ComBaseAmt"
                    .Item("ComOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("ComBaseAmt", _iRow).Value, OrglRate)
                    GoTo L1
            End Select
            .Item("ComBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("ComOrglAmt", _iRow).Value, OrglRate)
        End With
    End Sub


    ''' <summary>
    ''' Looks up the selling price for a row, when the rules allow, then always goes on to the
    ''' discount lookup.
    ''' </summary>
    Private Sub SellPrice(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        '------------------------------
        ' SellPrice(_iRow,_IsRecall)
        '------------------------------
        If _SI.IsPriceMatrixSI AndAlso Not (_SI.IsPriceMatrixSO AndAlso Not _IsRecall) Then
            Dim _SP As New SellPrice
            With _SP
                .OrglID = OrglID
                .ObjectID = ObjectID
                .BranchID = BranchID
                .SellDate = SellDate
            End With

            With dgvDetail
                ' The lookup receives the parent item as PItemID and the row's own item as ItemID,
                ' with size 0 and the row's InvQty.
                _SP.PItemID = ItemID
                _SP.ItemID = .Item("ItemID", _iRow).Value
                _SP.ColorID = .Item("ColorID", _iRow).Value
                _SP.ItemSize = 0
                _SP.InvQty = .Item("InvQty", _iRow).Value
                _SP.Load()

                ' The caller's flag value is saved and restored rather than cleared, so a caller
                ' that already holds _IsLoading keeps it after this nested call.
                Dim _WasLoading As Boolean = _IsLoading
                _IsLoading = True
                ' A volume price fills VolUnit and an inventory price fills InvUnit. The amount is
                ' then rebuilt from whichever was set.
                If _SP.IsVolPrice Then
                    .Item("VolUnit", _iRow).Value = _SP.VolUnit
                    AmtCalc("VolUnit", _iRow)
                Else
                    .Item("InvUnit", _iRow).Value = _SP.InvUnit
                    AmtCalc("InvUnit", _iRow)
                End If
                _IsLoading = _WasLoading
            End With
        End If

        SellDisc(_iRow, _IsRecall)
    End Sub
    ''' <summary>
    ''' Applies the discount matrix percentage to a row, using the same gating as the price lookup,
    ''' then reruns the discount chain.
    ''' </summary>
    Private Sub SellDisc(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        '-------------------------------------
        ' SellDisc(_iRow,_IsRecall)
        '-------------------------------------
        If Not _SI.IsDiscMatrixSI Then
            Exit Sub
        End If
        If _SI.IsDiscMatrixSO AndAlso Not _IsRecall Then
            Exit Sub
        End If
        Dim _SD As New SellDisc
        With _SD
            .ObjectID = ObjectID
            .BranchID = BranchID
            .SellDate = SellDate
        End With
        With dgvDetail
            _SD.ItemID = .Item("ItemID", _iRow).Value
            _SD.ColorID = .Item("ColorID", _iRow).Value

            _SD.ItemSize = 0
            _SD.InvQty = .Item("InvQty", _iRow).Value
            _SD.Load()

            Dim _WasLoading As Boolean = _IsLoading
            _IsLoading = True
            .Item("DiscPercent", _iRow).Value = _SD.DiscPer
            DiscCalc("DiscPercent", _iRow)
            _IsLoading = _WasLoading
        End With

    End Sub
    Private Sub JS_ActionBar1_CloseClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.CloseClick
        ' Undoes every change to the table since the AcceptChanges in DataLoadS, including rows
        ' added in this dialog.
        DataDetail.RejectChanges()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Commits the edits so a later rejection does not undo them. The caller sees OK.
        DataDetail.AcceptChanges()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
