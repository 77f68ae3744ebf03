' Edits the rows of DataDetail that sit under one parent line (PRowID equal to RowID, iItem 0) in
' a dialog, and seeds each new row from the parent values the caller sets in the public
' properties. Load builds the grid, then DataLoadS binds a filtered view of the table. A spare row
' is appended whenever the user fills the last one. An edit in CellValueChanged starts a forward
' chain QtyCalc → AmtCalc → DiscCalc → VATCalc → ComCalc, and SellPrice and SellDisc can feed
' looked-up prices and discounts into it. The shared _IsLoading flag keeps the cell writes made by
' that chain from re-entering it, and Save commits while Close rolls back every change made to
' DataDetail since loading.
Imports Cyvotor.Libs
Imports System.Windows.Forms
Imports System.Data
Public Class SI_frmSellingOrderCZS
    ''' <summary>
    ''' Shared with the caller and edited in place. Only rows that match the filter in DataLoadS are
    ''' shown, but AcceptChanges and RejectChanges in this form act on the whole table.
    ''' </summary>
    Public Property DataDetail As DataTable
    Public Property ObjectID As String
    Public Property BranchID As String
    ''' <summary>
    ''' ObjectID, BranchID and SellDate only feed the price and discount lookups in SellPrice and
    ''' SellDisc.
    ''' </summary>
    Public Property SellDate As Date
    ''' <summary>
    ''' OrglID and OrglRate are passed to every conversion between the Orgl and Base amount columns.
    ''' </summary>
    Public Property OrglID As String
    Public Property OrglRate As Decimal
    ''' <summary>
    ''' The parent item. It goes to the price lookup as PItemID, while each row's own item comes
    ''' from the grid.
    ''' </summary>
    Public Property ItemID As String
    Public Property ItemName As String
    ''' <summary>
    ''' InvQty sets a row's starting quantity when its item's inventory unit matches InvUMID. VolQty
    ''' is the base of the M, MD and CAI quantity formulas.
    ''' </summary>
    Public Property InvUMID As String
    Public Property VolUMID As String
    Public Property ColorID As String
    ''' <summary>
    ''' Copied into every new row and used in the perimeter formula for M and MD units.
    ''' </summary>
    Public Property DLength As Decimal
    Public Property DWidth As Decimal
    Public Property InvQty As Decimal
    Public Property VolQty As Decimal
    ''' <summary>
    ''' Copied into new rows. When it is "", the store comes from the chosen item instead.
    ''' </summary>
    Public Property StoreID As String

    Private _AP As New JS_APSetup
    Private _SI As New JS_SISetup
    ''' <summary>
    ''' True while the grid is bound or a calculation chain is writing cells. CellValueChanged
    ''' ignores the calculated columns while it is set, so each user edit runs the chain once.
    ''' </summary>
    Private _IsLoading As Boolean
    ''' <summary>
    ''' The header controls only display the parent values. GridItem runs first so the columns exist
    ''' before DataLoadS binds the data.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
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
    ''' Builds the columns from the "SOPAS" layout and fills the ItemID, StoreID and VATID combos.
    ''' For users who are neither admin nor CanAP, it locks the price columns when the SI price
    ''' matrix is locked and the discount columns when the discount matrix is locked, so those
    ''' values come only from SellPrice and SellDisc.
    ''' </summary>
    Private Sub GridItem()
        Dim _Col As JS_GridCol
        Dim _Col1 As JS_GridColComboEx
        Dim col1 As JS_GridColComboEx
        Dim col2 As JS_GridColComboEx

        dgvDetail.Dock = DockStyle.Fill
        _Col = New JS_GridCol("SOPAS", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With

        _Col1 = dgvDetail.Columns("ItemID")
        DataLoad.JS_sItemList(_Col1, 10)

        col1 = dgvDetail.Columns("StoreID")
        ComboCF.JS_sCFStoreList(col1, "(iStore IN (9))", False, True, True)
        col2 = dgvDetail.Columns("VATID")
        ComboCF.JS_sCFVATList(col2, "(IsOutput=1)", True)

        If _SI.IsPriceMatrixSI AndAlso _SI.IsLockedPrice AndAlso Common.JS_IsAdmin = False AndAlso CanAP = False Then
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

        If _SI.IsDiscMatrixSI AndAlso _SI.IsLockedDisc AndAlso Common.JS_IsAdmin = False AndAlso CanAP = False Then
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

    ''' <summary>
    ''' AcceptChanges comes first so that RejectChanges in CloseClick undoes only edits made in this
    ''' dialog. A row with a null PRowID compares as "" and so matches only an empty _PRowID.
    ''' _IsLoading is held while binding so value events skip the calculated columns. After loading,
    ''' the form is always in AddNew state with Save and Close enabled.
    ''' </summary>
    Private Sub DataLoadS(ByVal _PRowID As String)
        Dim _Data As DataView
        Dim _Row As EnumerableRowCollection(Of DataRow)
        If DataDetail Is Nothing Then Exit Sub
        _IsLoading = True
        DataDetail.AcceptChanges()
        _Data = New DataView
        _Row = From row In DataDetail Where row.Field(Of Byte)("iItem") = 0 AndAlso Funs.JS_fIsNull(row.Field(Of Object)("PRowID"), "").Equals(_PRowID) Select row
        _Data = _Row.AsDataView
        dgvDetail.DataSource = _Data
        _IsLoading = False
        Status = JS_eStatus.AddNew
        JS_ActionBar1.SaveEnable = True
        JS_ActionBar1.CloseEnable = True
    End Sub

    ''' <summary>
    ''' Works on the last row of DataDetail, which is the one just added. Setting PRowID to RowID
    ''' attaches it to this parent, the SQ/SO link columns are cleared to "", and color, length,
    ''' width and store are inherited from the parent.
    ''' </summary>
    Private Sub DataAddRow()
        Subs.JS_sDataAddRow(DataDetail)
        With DataDetail.Rows(DataDetail.Rows.Count - 1)
            .Item("PRowID") = RowID
            .Item("SQMRowID") = ""
            .Item("SQDRowID") = ""
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("ColorID") = ColorID
            .Item("Length") = DLength
            .Item("Width") = DWidth
            .Item("StoreID") = StoreID
        End With
    End Sub

    ''' <summary>
    ''' Keeps one spare row at the end. Another row is appended only when the validated cell is in
    ''' the last row and that row has an ItemID. Nothing is added in View state or lower.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        With dgvDetail
            If Status <= JS_eStatus.View Then Exit Sub
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then Exit Sub
            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' Click and Enter both create the first row when the grid is empty, so the user has a row to
    ''' type into.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Click
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Enter
        If Status <= JS_eStatus.View Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        DataAddRow()
    End Sub

    ''' <summary>
    ''' Only the columns in the second group are guarded by _IsLoading; the ItemID branch runs even
    ''' while the flag is set. Any error resets _IsLoading before the alert, otherwise every later
    ''' edit of a calculated column would be ignored.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        On Error GoTo ErrHand
        Dim _ColumnName As String
        Dim _Item As JS_GridColComboEx
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= JS_eStatus.View Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            _ColumnName = .Columns(e.ColumnIndex).Name
            Select Case _ColumnName
                Case "ItemID"
                    _Item = .Columns(e.ColumnIndex)
                    ' When no combo entry is selected, the row is left unchanged.
                    If _Item.SelectedIndex < 0 Then Exit Select
                    .Item("ItemName", e.RowIndex).Value = _Item.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _Item.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _Item.ColValue("VolUMID")
                    ' The parent store wins, and the item's default store is used only when
                    ' StoreID is "".
                    If StoreID.Equals("") Then
                        .Item("StoreID", e.RowIndex).Value = _Item.ColValue("StoreID")
                    End If
                    .Item("VATID", e.RowIndex).Value = _Item.ColValue("OutVATID")
                    .Item("iItem", e.RowIndex).Value = _Item.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = _Item.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _Item.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _Item.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _Item.ColValue("Factor")
                    .Item("Factor", e.RowIndex).ReadOnly = True
                    ' The first matching case wins, so a parent that already uses M keeps the
                    ' plain copy. M and MD take the perimeter in thousandths: Length 1200, Width
                    ' 800 and VolQty 3 give (1200+800)*2*3/1000 = 12. CAI gives VolQty*4, so 3
                    ' becomes 12. Other units leave the quantities untouched.
                    Select Case .Item("InvUMID", e.RowIndex).Value
                        Case InvUMID
                            .Item("InvQty", e.RowIndex).Value = InvQty
                            .Item("VolQty", e.RowIndex).Value = InvQty
                        Case "M", "MD"
                            .Item("InvQty", e.RowIndex).Value = (DLength + DWidth) * 2 * VolQty / 1000
                            .Item("VolQty", e.RowIndex).Value = (DLength + DWidth) * 2 * VolQty / 1000
                        Case "CAI"
                            .Item("InvQty", e.RowIndex).Value = VolQty * 4
                            .Item("VolQty", e.RowIndex).Value = VolQty * 4
                    End Select
                    SellPrice(e.RowIndex)
                Case "Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc", "VATID", "OrglAmtVAT", "BaseAmtVAT", "ComUnit", "ComOrglAmt"
                    If _IsLoading Then Exit Sub
                    ' Set before dispatch so the cell writes made by the calc methods, which raise
                    ' this event again, return at the check above.
                    _IsLoading = True
                    Select Case _ColumnName
                        Case "Factor", "InvQty", "VolQty"
                            QtyCalc(_ColumnName, e.RowIndex)
                        Case "InvUnit", "VolUnit", "OrglAmtBefDisc", "BaseAmtBefDisc"
                            AmtCalc(_ColumnName, e.RowIndex)
                        Case "DiscPercent", "OrglAmtDisc", "BaseAmtDisc"
                            DiscCalc(_ColumnName, e.RowIndex)
                        Case "VATID", "OrglAmtVAT", "BaseAmtVAT"
                            VATCalc(_ColumnName, e.RowIndex)
                        Case "ComUnit", "ComOrglAmt"
                            ComCalc(_ColumnName, e.RowIndex)
                    End Select
                    _IsLoading = False
            End Select
        End With
        Exit Sub
ErrHand:
        _IsLoading = False
        Subs.JS_sShowAlert(Err.Description, "Thông báo")
    End Sub

    ''' <summary>
    ''' Factor is fetched again from the unit conversion when InvQty itself was edited or is still
    ''' 0, so a typed Factor survives only while InvQty is non-zero. With InvQty 5 and Factor 2.5,
    ''' VolQty becomes 12.5 before it is rounded for VolUMID. Editing VolQty instead copies it,
    ''' rounded, to InvQty and sets Factor to 1.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            Select Case _ColName
                Case "InvQty", "Factor" : .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                    .Item("Factor", _iRow).Value = 1
            End Select
        End With
        ' The row is repriced first. AmtCalc then recomputes from InvUnit whether or not a price
        ' was found.
        SellPrice(_iRow)
        AmtCalc("InvUnit", _iRow)
    End Sub

    ''' <summary>
    ''' Derives the other unit price from OrglAmtBefDisc: an amount of 120 with VolQty 12 gives
    ''' VolUnit 10. A zero quantity with a non-zero amount sets the price to 0, and when both are 0
    ''' the price is left as it is. OrglAmtBefDisc recomputes both prices.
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
                Case "OrglAmtBefDisc"
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The edited price drives OrglAmtBefDisc (InvQty 4 × InvUnit 25 = 100), UnitCalc derives the
    ''' opposite price, and BaseAmtBefDisc is converted from the result. An edited BaseAmtBefDisc is
    ''' instead converted to Orgl and jumps past the Orgl-to-Base step, which keeps the typed base
    ''' value. Every path ends in DiscCalc with the current percent.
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
                    GoTo NextDisc
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("OrglAmtBefDisc", _iRow).Value, OrglRate)
        End With
NextDisc:
        DiscCalc("DiscPercent", _iRow)
    End Sub

    ''' <summary>
    ''' A DiscPercent of 7.5 on 100 gives OrglAmtDisc 7.50, rounded to DecOrgl places. Editing
    ''' OrglAmtDisc derives the percent back, or 0 when the amount before discount is 0. BaseAmtDisc
    ''' is converted to Orgl and jumps into that branch; control then leaves the Select, so
    ''' BaseAmtDisc is rewritten from the converted Orgl value. VAT is always recalculated
    ''' afterwards.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round(CDec((.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value) / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
OrglAmtDisc:        If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = (.Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value) * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
                Case "BaseAmtDisc"
                    .Item("OrglAmtDisc", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtDisc", _iRow).Value, OrglRate)
                    GoTo OrglAmtDisc
            End Select
            .Item("BaseAmtDisc", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("OrglAmtDisc", _iRow).Value, OrglRate)
        End With
        VATCalc("VATID", _iRow)
    End Sub

    ''' <summary>
    ''' VAT is worked out on the base amount after discount (BaseAmtBefDisc − BaseAmtDisc) with
    ''' IsOrgl False, and the Orgl VAT columns are converted from the base results. A typed
    ''' BaseAmtVAT only re-adds the base total and then refreshes the Orgl columns. A typed
    ''' OrglAmtVAT updates both totals and jumps past that refresh. ComCalc always follows.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim _VAT As New JS_VATCalc
                    _VAT.VATID = Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VAT.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _VAT.IsOrgl = False
                    _VAT.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _VAT.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VAT.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VAT.AmtAftVAT
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
                Case "OrglAmtVAT"
                    .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
                    .Item("BaseAmtVAT", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("OrglAmtVAT", _iRow).Value, OrglRate)
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
                    GoTo NextCom
            End Select
            .Item("OrglAmtBefVAT", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtBefVAT", _iRow).Value, OrglRate)
            .Item("OrglAmtVAT", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("BaseAmtVAT", _iRow).Value, OrglRate)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
NextCom:
        ComCalc("ComUnit", _iRow)
    End Sub

    ''' <summary>
    ''' ComOrglAmt is InvQty × ComUnit rounded to DecOrgl places, so 12 × 1.5 gives 18. Editing
    ''' ComOrglAmt divides back by InvQty, or sets ComUnit to 0 when InvQty is 0. ComBaseAmt is
    ''' always converted from the resulting ComOrglAmt.
    ''' </summary>
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit"
                    .Item("ComOrglAmt", _iRow).Value = Decimal.Round(CDec(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value), _AP.DecOrgl)
                Case "ComOrglAmt"
ComOrglAmt:         If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("ComUnit", _iRow).Value = 0
                    End If
                Case "ComBaseAmt"
                    .Item("ComOrglAmt", _iRow).Value = Funs.JS_fBase2Orgl(OrglID, .Item("ComBaseAmt", _iRow).Value, OrglRate)
                    GoTo ComOrglAmt
            End Select
            .Item("ComBaseAmt", _iRow).Value = Funs.JS_fOrgl2Base(OrglID, .Item("ComOrglAmt", _iRow).Value, OrglRate)
        End With
    End Sub

    ''' <summary>
    ''' The price lookup is skipped when the SI price matrix is off, or when the SO matrix is on and
    ''' this is not a recall; SellDisc runs in every case. The found price goes to VolUnit or
    ''' InvUnit, as the lookup's IsVolPrice says. AmtCalc then carries it through the discount, VAT
    ''' and Com columns.
    ''' </summary>
    Private Sub SellPrice(ByVal _iRow As Integer, Optional ByVal _IsRecall As Boolean = False)
        If _SI.IsPriceMatrixSI = False Then GoTo NextSD
        If _SI.IsPriceMatrixSO AndAlso _IsRecall = False Then GoTo NextSD
        Dim SP As New SellPrice
        With SP
            .OrglID = OrglID
            .ObjectID = ObjectID
            .BranchID = BranchID
            .SellDate = SellDate
        End With
        With dgvDetail
            SP.PItemID = ItemID
            SP.ItemID = .Item("ItemID", _iRow).Value
            SP.ColorID = .Item("ColorID", _iRow).Value
            SP.ItemSize = 0
            SP.InvQty = .Item("InvQty", _iRow).Value
            SP.Load()
            ' The earlier value is restored rather than cleared, so a caller that is already
            ' inside a chain stays guarded.
            Dim _WasLoading As Boolean = _IsLoading
            _IsLoading = True
            If SP.IsVolPrice Then
                .Item("VolUnit", _iRow).Value = SP.VolUnit
                AmtCalc("VolUnit", _iRow)
            Else
                .Item("InvUnit", _iRow).Value = SP.InvUnit
                AmtCalc("InvUnit", _iRow)
            End If
            _IsLoading = _WasLoading
        End With
NextSD:
        SellDisc(_iRow, _IsRecall)
    End Sub

    ''' <summary>
    ''' Uses the same gating as SellPrice but with the discount matrix flags. The looked-up DiscPer
    ''' is written, and DiscCalc spreads it to the discount amounts, VAT and Com columns under the
    ''' same save-and-restore of _IsLoading.
    ''' </summary>
    Private Sub SellDisc(ByVal _iRow As Integer, Optional ByVal _IsRecall As Boolean = False)
        If _SI.IsDiscMatrixSI = False Then Exit Sub
        If _SI.IsDiscMatrixSO AndAlso _IsRecall = False Then Exit Sub
        Dim SD As New SellDisc
        With SD
            .ObjectID = ObjectID
            .BranchID = BranchID
            .SellDate = SellDate
        End With
        With dgvDetail
            SD.ItemID = .Item("ItemID", _iRow).Value
            SD.ColorID = .Item("ColorID", _iRow).Value
            SD.ItemSize = 0
            SD.InvQty = .Item("InvQty", _iRow).Value
            SD.Load()
            Dim _WasLoading As Boolean = _IsLoading
            _IsLoading = True
            .Item("DiscPercent", _iRow).Value = SD.DiscPer
            DiscCalc("DiscPercent", _iRow)
            _IsLoading = _WasLoading
        End With
    End Sub


    ''' <summary>
    ''' RejectChanges reverts everything in DataDetail since the AcceptChanges in DataLoadS,
    ''' including rows added here, and the dialog then returns Cancel.
    ''' </summary>
    Private Sub JS_ActionBar1_CloseClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.CloseClick
        DataDetail.RejectChanges()

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' AcceptChanges makes this session's edits permanent in the table so a later RejectChanges
    ''' will not revert them, and the dialog then returns OK.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        DataDetail.AcceptChanges()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
