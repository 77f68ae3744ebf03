' Handles the purchase-order detail lines: emailing the vendor, building an item list for
' printing, saving detail rows through a stored procedure, assigning the document number, adding
' blank rows, and recalculating each grid row when a cell changes. The recalculation is a chain.
' QtyCalc fixes the quantities, then calls BuyPrice and AmtCalc. AmtCalc sets the amount and calls
' UnitCalc to derive the unit costs. It then calls DiscCalc, which goes on to ExciseCalc. So one
' edit to quantity or cost flows down to discount and excise. SaveDetail reads the detail table
' _dtD, not the grid, after committing any pending grid edit.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.JS_Enum
Imports Cyvotor.Libs.Common

Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Imports Cyvotor.FR
Imports GanttChart
Imports Cyvotor.ALL

Partial Public Class PI_frmPurchasingOrder
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Loads the mail settings for the "PO" transaction and this document number, and stops unless
    ''' they are marked automatic. It then sends mail to the vendor's name and address from the
    ''' vendor combo's ObjectName and Email columns, passing a menu-run descriptor keyed on this
    ''' record's RowID.
    ''' </summary>
    Private Sub AutoEmail()
        'Gửi mail cho các users có liên quan
        Dim _Email As New UT_clsAutoMail
        Dim _Emails As JS_EmailList
        Dim _MenuRun As JS_MenuRun
        With _Email
            .TransID = "PO"
            .UserID = JS_UserID
            .Subject = "Đơn đặt hàng: " & txtDocumentID.Text
            .Msg = "Đơn đặt hàng: " & txtDocumentID.Text
            .DataGet()
        End With
        ' IsAuto is checked only after DataGet has run, so DataGet must come first.
        If Not _Email.IsAuto Then Exit Sub
        Print("Email")
        ' The recipient list holds only the selected vendor, taken from the combo's current row.
        _Emails = New JS_EmailList(cmbVenObjectID.ColValue("ObjectName"), cmbVenObjectID.ColValue("Email"))
        _MenuRun = New JS_MenuRun
        With _MenuRun
            .ModuleID = "PI"
            .MenuID = "PO"
            .SessionID = RowID
            .EmailList = _Emails.Emails
            .CanPrt = CanPrt
            .iPri = iPri
        End With
        With _Email
            .MenuRun = _MenuRun
            .AutoMail(True)
        End With
    End Sub

    ''' <summary>
    ''' Builds an item list from every grid row whose ItemID is neither null nor empty, with blank
    ''' store, location and account and zero quantities. It stores the list under this record's
    ''' SessionID and branch, then prints it. An empty grid does nothing.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _IVAItem As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If Not (JS_fIsNull(.Item("ItemID", i).Value, "")).Equals("") Then
                    ' One list object is reused for every row, so each field is set again before
                    ' RowAdd appends the current values.
                    _IVAItem.InvAcctID = ""
                    _IVAItem.StoreID = ""
                    _IVAItem.LocationID = ""
                    _IVAItem.ItemID = .Item("ItemID", i).Value
                    _IVAItem.ColorID = .Item("ColorID", i).Value
                    _IVAItem.ItemSize = .Item("ItemSize", i).Value
                    _IVAItem.InvQty = 0
                    _IVAItem.VolQty = 0
                    _IVAItem.RowAdd()
                End If
            Next
        End With
        With _IVAItem
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = 1
            ' Del runs before Save and Print, all under the same SessionID and BranchID set just
            ' above.
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    ''' <summary>
    ''' Sends the non-deleted rows of _dtD through one stored procedure, used for both insert and
    ''' update, with the given session ID attached to every row. Returns True only when no exception
    ''' occurs; any error is shown to the user and the result is False.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim _Save As Boolean = False

        Dim _SQLCommand As New SqlCommand 'For Insert
        Dim _SQLCommandU As New SqlCommand 'For Update
        Dim _With As New SqlConnection(AP_Code.CNN())
        Dim _SQLDataAdapter As New SqlDataAdapter

        Dim _DtDChange As DataTable

        Try
            ' Commits the cell being edited so its value reaches the data before rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    ' Unchanged rows are marked Added so they are sent too, not only edited rows.
                    ' iRow takes the row's index in _dtD, and deleted rows still use up an index.
                    ' For example, if row 1 is deleted, the remaining rows get iRow 0 and 2.
                    If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                    _dtD.Rows(i)("iRow") = i
                    _dtD.Rows(i).EndEdit()
                End If
            Next

            ' The adapter's Update is given an already open connection here, which is closed again
            ' in Finally.
            If _With.State <> ConnectionState.Open Then _With.Open()

            With _SQLDataAdapter
                'Insert =========================================================================================
                .InsertCommand = _SQLCommand
                With .InsertCommand
                    .Connection = _With
                    ' A CommandTimeout of 0 lets the stored procedure run with no time limit.
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "PI_spPurchasingOrderDetailTmp_Save"
                    ' Each parameter is bound to a source column of the same data, so the adapter
                    ' fills it from each row it sends.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                    .Parameters.Add("@PBMRowID", SqlDbType.VarChar, 50, "PBMRowID")
                    .Parameters.Add("@PBDRowID", SqlDbType.VarChar, 50, "PBDRowID")
                    .Parameters.Add("@POMRowID", SqlDbType.VarChar, 50, "POMRowID")
                    .Parameters.Add("@PODRowID", SqlDbType.VarChar, 50, "PODRowID")
                    .Parameters.Add("@PRMRowID", SqlDbType.VarChar, 50, "PRMRowID")
                    .Parameters.Add("@PRDRowID", SqlDbType.VarChar, 50, "PRDRowID")
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                    .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                    .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                    .Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")
                    .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")
                    .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                    .Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                    .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")
                    .Parameters.Add("@ExcisePercent", SqlDbType.Decimal, 20, "ExcisePercent")
                    .Parameters.Add("@ExciseOrglAmt", SqlDbType.Decimal, 20, "ExciseOrglAmt")
                    .Parameters.Add("@ExciseBaseAmt", SqlDbType.Decimal, 20, "ExciseBaseAmt")
                    .Parameters.Add("@ImpTaxPercent", SqlDbType.Decimal, 20, "ImpTaxPercent")
                    .Parameters.Add("@ImpTaxOrglAmt", SqlDbType.Decimal, 20, "ImpTaxOrglAmt")
                    .Parameters.Add("@ImpTaxBaseAmt", SqlDbType.Decimal, 20, "ImpTaxBaseAmt")
                    .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                    .Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                    .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                    .Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                    .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                    .Parameters.Add("@ScopePer", SqlDbType.Decimal, 20, "ScopePer")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                    ' SessionID is a fixed value rather than a column mapping, so every row is
                    ' saved under the same session.
                    .Parameters.AddWithValue("@SessionID", _SessionID)
                End With

                'Update =========================================================================================
                .UpdateCommand = .InsertCommand

                ' GetChanges returns Nothing when there are no added or modified rows, which skips
                ' Update. Update works on this copy, so the row states set above stay on _dtD
                ' itself.
                _DtDChange = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If _DtDChange IsNot Nothing Then .Update(_DtDChange)

                _Save = True

            End With
        Catch ex As Exception
            ' The error is only shown; _Save stays False so the caller can stop.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _With.Dispose()
        End Try
        Return _Save
    End Function

    ''' <summary>
    ''' When Status is 1, opens a dialog to change the existing document number for this record and
    ''' keeps the new number only on OK. In any other status, a number is generated again through
    ''' AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New JS_frmEntryIDChange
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
            Call AutoID()
        End If
    End Sub

    ''' <summary>
    ''' Adds a row only when lblPOID is empty. Every link-ID column of the new row is set to an
    ''' empty string rather than left null.
    ''' </summary>
    Private Sub DataAddRow()
        If lblPOID.Text.Equals("") Then
            JS_sDataAddRow(_dtD)
            With _dtD.Rows(_dtD.Rows.Count - 1)
                .Item("SOMRowID") = ""
                .Item("SODRowID") = ""
                .Item("PBMRowID") = ""
                .Item("PBDRowID") = ""
                .Item("PRMRowID") = ""
                .Item("PRDRowID") = ""
                .Item("POMRowID") = ""
                .Item("PODRowID") = ""
            End With
        End If
    End Sub

    ''' <summary>
    ''' With manual numbering, returns the opposite of JS_fErrorPro's result on txtDocumentID. With
    ''' automatic numbering, Status 3 keeps the current number. A failed vendor check returns False.
    ''' Otherwise a number is generated from the branch, vendor and document date: the number goes
    ''' into Text and AutomaticText into Tag, and both are cleared with False if CreateID fails.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _Automatic As Cyvotor.Libs.JS_Automatic
        AutoID = True
        If Not _Trans.IsAuto Then
            If JS_fErrorPro(txtDocumentID, Status, "") Then Return False Else Return True
        Else
            If Status = 3 Then Return True
            If JS_fErrorPro(cmbVenObjectID, Status, "") Then Return False
            _Automatic = New Cyvotor.Libs.JS_Automatic
            With _Automatic
                .BranchID = cmbBranchID.Text
                .iData = 1
                .TransID = TransID
                .ObjectID = cmbVenObjectID.Text
                .TransDate = cldDocumentDate.Value
                If .CreateID Then
                    txtDocumentID.Text = .DocumentID
                    txtDocumentID.Tag = .AutomaticText
                Else
                    txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    AutoID = False
                End If
            End With
        End If
    End Function

    ''' <summary>
    ''' Keeps VolQty equal to InvQty times Factor, rounded to the unit of the quantity being set,
    ''' and chooses which value to recompute from the edited column. For example, InvQty 10 with
    ''' Factor 12 gives VolQty 120. When VolQty is then edited to 60, InvQty becomes 5. When both
    ''' units are the same, the two quantities are equal and Factor is 1.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If CBool(.Item("IsDimension", _iRow).Value) Then
                Select Case _ColName
                    ' In dimension mode, a Factor edit keeps VolQty and recomputes InvQty. For
                    ' example, VolQty 120 with Factor changed to 10 gives InvQty 12. Outside
                    ' dimension mode, a Factor edit instead recomputes VolQty.
                    Case "Factor" : QtyCalc("VolQty", _iRow)
                    Case "InvQty" : .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' A zero Factor gives InvQty 0 instead of a division.
                            If .Item("Factor", _iRow).Value = 0 Then
                                .Item("InvQty", _iRow).Value = 0
                            Else
                                .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                            End If
                        End If
                End Select
            Else
                ' The factor is reloaded from the item's units when InvQty is edited or is still
                ' zero. This overwrites a Factor typed in those cases.
                If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                    .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
                End If

                Select Case _ColName
                    Case "InvQty", "Factor" : .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                    Case "VolQty"
                        If IsSameUM(_iRow) Then
                            .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                            .Item("Factor", _iRow).Value = 1
                        Else
                            ' With a fixed factor, InvQty follows VolQty. Otherwise an existing
                            ' InvQty is kept and Factor is derived instead. For example, VolQty 30
                            ' with InvQty 10 gives Factor 3.
                            If JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                                If .Item("Factor", _iRow).Value = 0 Then
                                    .Item("InvQty", _iRow).Value = 0
                                Else
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                                End If
                            Else
                                If .Item("InvQty", _iRow).Value = 0 Then
                                    ' InvQty is zero here, so Factor was just reloaded at the top
                                    ' of this branch.
                                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                                Else
                                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                                End If
                            End If
                        End If
                End Select
            End If
            'Đơn giá
            Call BuyPrice(_iRow, False)
            'Thành tiền trước CK -> Đơn giá
            AmtCalc("InvCost", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Derives one unit cost from OrglAmtBefDisc divided by the matching quantity. For example, an
    ''' amount of 50 with VolQty 120 gives a VolCost of about 0.4167. A zero quantity gives a cost
    ''' of 0.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolCost", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolCost", _iRow).Value = 0
                    End If
                Case "VolCost"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvCost", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvCost", _iRow).Value = 0
                    End If
                ' When the amount is edited, both unit costs are derived from it.
                Case "OrglAmtBefDisc" : UnitCalc("InvCost", _iRow) : UnitCalc("VolCost", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sets the amount before discount from the edited cost times its quantity, or takes the edited
    ''' amount, then derives the other unit cost. The base-currency amount is converted using the
    ''' currency code and rate on the form.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvCost"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvCost", _iRow).Value
                    UnitCalc("InvCost", _iRow)
                Case "VolCost"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolCost", _iRow).Value
                    UnitCalc("VolCost", _iRow)
                Case "OrglAmtBefDisc" : UnitCalc("OrglAmtBefDisc", _iRow)
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        End With
        ' Always recomputes from DiscPercent, so the percentage stays fixed and the discount
        ' amount follows the new amount.
        DiscCalc("DiscPercent", _iRow)
    End Sub

    ''' <summary>
    ''' From a percentage, computes the discount amount rounded to _AP.DecOrgl decimals; for
    ''' example, 50 at 10 percent gives 5. From an amount, computes the unrounded percentage, with 0
    ''' when there is no amount before discount. It then converts to base currency and continues
    ''' with ExciseCalc.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round(CDec(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        ExciseCalc("ExcisePercent", _iRow)
    End Sub

End Class
