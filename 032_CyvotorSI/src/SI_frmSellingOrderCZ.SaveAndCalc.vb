' Handles the detail grid of a selling order form: it prints an item list from the grid, saves the
' detail table through a stored procedure, assigns or changes the document number, and
' recalculates amounts on each line. The calculation methods form one chain per row: QtyCalc calls
' SellPrice and then AmtCalc, AmtCalc calls UnitCalc and then DiscCalc, DiscCalc calls VATCalc,
' and VATCalc calls ComCalc. Editing any quantity, price or amount column therefore ends with
' discount, VAT and commission refreshed for that row. Currency conversion throughout uses
' cmbOrglID and nudOrglRate. SaveDetail and btnIVB_Click both tag their data with the form's RowID
' as the session.
Imports System.Data.SqlClient
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports Cyvotor.Libs

Partial Public Class SI_frmSellingOrderCZ
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Copies each grid row that has an item into one AP_ItemList, with inventory account, store
    ''' and location left empty and both quantities zero. It then sets SessionID to RowID and calls
    ''' Del, Save and Print in that order.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _AP As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Rows whose ItemID is null or empty, such as a blank trailing row, are skipped.
                If Funs.JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then GoTo IVBContinue
                ' The same _AP object is reused for every RowAdd, so these fields are reset before
                ' each row is filled.
                _AP.InvAcctID = "" : _AP.StoreID = "" : _AP.LocationID = ""
                _AP.ItemID = .Item("ItemID", i).Value
                _AP.ColorID = .Item("ColorID", i).Value
                _AP.ItemSize = .Item("ItemSize", i).Value
                _AP.InvQty = 0
                _AP.VolQty = 0
                _AP.RowAdd()
IVBContinue:
            Next
        End With
        With _AP
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub


#Region " Func Data View "
    ''' <summary>
    ''' Returns True only when every step finishes without an exception. Any error is shown as a
    ''' message, and False is returned.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim CmdAddNew As New SqlClient.SqlCommand, CmdUpdate As New SqlClient.SqlCommand
        Dim CNN As New SqlConnection(Libs.Common.AP_Code.CNN)
        Dim DA As New SqlDataAdapter()

        Try
            ' Commits a cell that is still being edited, so its value reaches _dtD before the
            ' changes are collected.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added, so every row that is not deleted is sent to the
                ' save procedure, not only the edited ones.
                If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                ' The row number is the position in _dtD plus one. Deleted rows are skipped but
                ' still counted, so if row 0 is deleted and row 1 is kept, the kept row gets iRow
                ' 2.
                _dtD.Rows(i).Item("iRow") = i + 1
                _dtD.Rows(i).EndEdit()
            Next
            If CNN.State <> ConnectionState.Open Then CNN.Open()

            With DA
#Region "  Detail "
                '//======INSERT COMMAND_S
                .InsertCommand = CmdAddNew
                With .InsertCommand
                    .Connection = CNN
                    ' A timeout of 0 lets the procedure run with no time limit.
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "SI_spSellingOrderDetailTmp_Save"

                    ' Each parameter names a _dtD source column, so the adapter fills the
                    ' parameters from each row in turn. @SRowID takes the row's own RowID.
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@SQMRowID", SqlDbType.VarChar, 50, "SQMRowID")
                    .Parameters.Add("@SQDRowID", SqlDbType.VarChar, 50, "SQDRowID")
                    .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                    .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")

                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                    .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                    .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "VolUnit")
                    .Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")
                    .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")

                    .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                    .Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                    .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")
                    .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                    .Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                    .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                    .Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                    .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")

                    .Parameters.Add("@ScopePer", SqlDbType.Decimal, 20, "ScopePer")
                    .Parameters.Add("@ComUnit", SqlDbType.Decimal, 20, "ComUnit")
                    .Parameters.Add("@ComBaseAmt", SqlDbType.Decimal, 20, "ComBaseAmt")
                    .Parameters.Add("@ComOrglAmt", SqlDbType.Decimal, 20, "ComOrglAmt")
                    .Parameters.Add("@ComboID", SqlDbType.VarChar, 20, "ComboID")
                    .Parameters.Add("@PackID", SqlDbType.VarChar, 20, "PackID")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                    .Parameters.Add("@PRowID", SqlDbType.VarChar, 50, "PRowID")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    ' SessionID is a fixed value rather than a column, so every row is saved under
                    ' this form's RowID.
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                '//=====UPDATE COMMAND_S
                .UpdateCommand = .InsertCommand
#End Region
                '/======THUC THI
                Dim dtChanges As DataTable
                ' GetChanges returns Nothing when there are no added or modified rows, which is
                ' why the check is needed. Deleted rows are excluded by this filter, and no
                ' DeleteCommand is set.
                dtChanges = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dtChanges Is Nothing Then .Update(dtChanges)
            End With
            SaveDetail = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs whether or not the save succeeded, so the connection is always released.
            CNN.Close()
            CNN.Dispose()
        End Try
    End Function
#End Region

    ''' <summary>
    ''' When Status is 1, opens a dialog to change the existing document number and keeps the new
    ''' number only if the dialog returns OK. For any other Status, the number is generated again
    ''' through AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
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
            AutoID()
        End If
    End Sub

#Region " Func Data Entry "
    ''' <summary>
    ''' Adds a row only while both lblSQID and lblSOID are empty. The new row's link IDs are
    ''' cleared, PRowID is set to the row's own RowID, and StoreID is taken from the profile's
    ''' StoreID1 column.
    ''' </summary>
    Private Sub DataAddRow()
        If Not lblSQID.Text.Equals("") Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        '///
        Subs.JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)
            .Item("SQMRowID") = ""
            .Item("SQDRowID") = ""
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""

            .Item("PRowID") = .Item("RowID")
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With
    End Sub
    ''' <summary>
    ''' When the transaction is not auto-numbered, this only validates txtDocumentID. Status 3 keeps
    ''' the current number. Otherwise it requires a customer object and a profile, then asks
    ''' JS_Automatic for a number. On failure it clears the text and tag and returns False.
    ''' </summary>
    Private Function AutoID() As Boolean
        AutoID = True
        If _Trans.IsAuto = False Then
            If Funs.JS_fErrorPro(txtDocumentID, Status, "") Then Return False
            Return True
        End If
        If Status = 3 Then Return True
        ' Or, unlike OrElse, evaluates both checks, so both controls are validated even when the
        ' first one fails.
        If Funs.JS_fErrorPro(cmbCusObjectID, Status, "") Or Funs.JS_fErrorPro(cmbProfileID, Status, "") Then Return False
        With New Libs.JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = 1
            .TransID = TransID
            .ProfileID = cmbProfileID.Text
            .ObjectID = cmbCusObjectID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID() Then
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

#Region " Calc "
    ''' <summary>
    ''' InvQty times Factor gives VolQty, rounded for VolUMID. For example, InvQty 3 with Factor 12
    ''' gives VolQty 36. Editing Factor re-derives InvQty from VolQty: with VolQty 36 and Factor 6,
    ''' InvQty becomes 6.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "Factor"
                    ' The nested call also runs SellPrice and AmtCalc, so they run twice for a
                    ' Factor edit.
                    QtyCalc("VolQty", _iRow)
                Case "InvQty"
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' When the two units match, InvQty copies VolQty and Factor is forced to 1.
                    If IsSameUM(_iRow) Then   'When the UMID and VolUMID are equal.
                        .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value)
                        .Item("Factor", _iRow).Value = 1
                    Else
                        ' A zero factor gives InvQty 0 instead of dividing by zero.
                        If .Item("Factor", _iRow).Value = 0 Then
                            .Item("InvQty", _iRow).Value = 0
                        Else
                            .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        End If
                    End If
            End Select
        End With
        ' After any quantity change, the price is looked up and the amount is rebuilt from
        ' InvUnit.
        SellPrice(_iRow)
        AmtCalc("InvUnit", _iRow)
    End Sub
    ''' <summary>
    ''' Derives unit prices from OrglAmtBefDisc. The "InvUnit" case sets VolUnit to the amount
    ''' divided by VolQty, and the "VolUnit" case sets InvUnit to the amount divided by InvQty, each
    ''' giving 0 when the divisor is zero. For example, an amount of 360 with VolQty 36 gives
    ''' VolUnit 10.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    If .Item("VolQty", _iRow).Value <> 0 Then
                        .Item("VolUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value
                    Else
                        .Item("VolUnit", _iRow).Value = 0
                    End If
                Case "VolUnit"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("InvUnit", _iRow).Value = 0
                    End If
                Case "OrglAmtBefDisc"
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Builds the line amount from whichever unit price was edited and re-derives the other price.
    ''' For example, InvQty 3 at InvUnit 120 gives 360, and then VolUnit 10 for VolQty 36. The base
    ''' amount is then converted and the discount chain continues.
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
            End Select
            .Item("BaseAmtBefDisc", _iRow).Value = _
                  Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        End With
        DiscCalc("DiscPercent", _iRow)
    End Sub
    ''' <summary>
    ''' A percentage sets OrglAmtDisc to the amount times the percentage over 100, rounded to
    ''' _AP.DecOrgl places: 360 at 5 gives 18. An edited discount amount sets the percentage back,
    ''' so 18 of 360 gives 5. AmtCalc always passes "DiscPercent", so the percentage is kept when
    ''' the line amount changes.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    .Item("OrglAmtDisc", _iRow).Value = Math.Round(CDec(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            .Item("BaseAmtDisc", _iRow).Value = _
                  Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        VATCalc("VATID", _iRow)
    End Sub
    ''' <summary>
    ''' VAT is computed in base currency by JS_VATCalc with IsOrgl False. The original-currency VAT
    ''' columns are then converted back from base. A manual BaseAmtVAT edit only re-sums the
    ''' after-VAT total.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        Dim VA As JS_VATCalc
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    VA = New JS_VATCalc()
                    VA.VATID = Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' The taxable base is the amount after discount: base 360 less a discount of
                    ' 18 gives 342.
                    VA.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    VA.IsOrgl = False
                    VA.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = VA.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = VA.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = VA.AmtAftVAT
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
            .Item("OrglAmtBefVAT", _iRow).Value = _
                  Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = _
                  Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            ' The original after-VAT total is summed from the converted parts rather than
            ' converted on its own.
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
        ComCalc("ComUnit", _iRow)
    End Sub
    ''' <summary>
    ''' Commission is charged per inventory unit. InvQty 3 at ComUnit 2 gives ComOrglAmt 6, rounded
    ''' to _AP.DecOrgl places. An edited commission amount divides back by InvQty, giving 0 when
    ''' InvQty is zero.
    ''' </summary>
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit"
                    .Item("ComOrglAmt", _iRow).Value = Math.Round(CDec(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value), _AP.DecOrgl)
                Case "ComOrglAmt"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("ComUnit", _iRow).Value = 0
                    End If
            End Select
            .Item("ComBaseAmt", _iRow).Value = _
                        Funs.JS_fOrgl2Base(cmbOrglID.Text, .Item("ComOrglAmt", _iRow).Value, nudOrglRate.Value)
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Acts only when Status is above 1. Each row reruns the chain from InvUnit, so the amount
    ''' becomes InvQty times InvUnit and all base values follow the new rate. Summary then refreshes
    ''' the grid totals.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Not Status > 1 Then Exit Sub

        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                AmtCalc("InvUnit", i)
            Next
            .Summary()
        End With
    End Sub
End Class
