' Builds the detail lines of a selling order in the grid, keeps each line's quantities and money
' columns consistent, and saves the lines through a stored procedure. Edits flow down one fixed
' chain: QtyCalc, then AmtCalc, DiscCalc, VATCalc and ComCalc. Each step finishes its own columns
' and then calls the next step with a fixed source column, so any edit recomputes everything below
' it. Amounts are kept in two currencies, converted with cmbOrglID and nudOrglRate. AutoID and
' btnID_Click fill the document number, and SaveDetail sends every live row of _dtD to the
' database.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

Partial Public Class SI_frmSellingOrder
    Inherits JS_Form

    'Ham Luu Detail
    Private Function SaveDetail() As Boolean
        ' Starts as False so that any exception caught below makes the function report failure;
        ' only the end of the Try block returns True.
        SaveDetail = False
        Dim _sThamSo As New SqlCommand, mCmd As New SqlCommand
        Dim cnTmp As New SqlConnection(AP_Code.CNN)
        Dim daD As New SqlDataAdapter

        Try
            ' Commits the cell being edited so that its value reaches _dtD before the rows are
            ' read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            ' Marks each row that has not changed as Added, so the insert procedure receives every
            ' row that is not deleted, not only the edited ones.
            For i As Integer = 0 To _dtD.Rows.Count - 1
                'Neu trang thay dong = xoa thi bo qua.
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
                If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()
                ' Numbers rows by their index in the table, and deleted rows still hold an index.
                ' With rows 0 (deleted) and 1, the surviving row gets iRow 2.
                _dtD.Rows(i)("iRow") = i + 1
                _dtD.Rows(i).EndEdit()
            Next

            'Neu ket noi chua mo thi mo no ra
            If cnTmp.State <> ConnectionState.Open Then cnTmp.Open()

            'Bat Insert Stored
            daD.InsertCommand = _sThamSo
            With daD.InsertCommand
                .Connection = cnTmp
                ' A timeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()

                ' Each parameter is bound to the column of the same meaning in the row, so the
                ' adapter fills it from each row it sends.
                .CommandText = "SI_spSellingOrderDetailTmp_Save"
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
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@ComboID", SqlDbType.VarChar, 25, "ComboID")
                .Parameters.Add("@PackID", SqlDbType.VarChar, 25, "PackID")
                .Parameters.Add("@PRowID", SqlDbType.VarChar, 50, "PRowID")
                .Parameters.Add("@iRow", SqlDbType.Int, 16, "iRow")
                ' The SessionID is a fixed value (the form's RowID), so every row in one save
                ' carries the same session.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            'Bat Update Stored
            daD.UpdateCommand = daD.InsertCommand

            'Update Data
            Dim _dtChanged As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row is added or modified. Deleted rows are left
            ' out of the changes, so they are never sent.
            If _dtChanged IsNot Nothing Then
                daD.Update(_dtChanged)
            End If

            'Tra lai Gia tri = Thanh cong
            Return True
        Catch ex As Exception
            'Loi
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Disposes the connection on both success and failure, since a new one is opened for
            ' each save.
            cnTmp.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' When Status is 1, opens a dialog that starts with the current number as both the old and the
    ''' new ID and keeps the new one only on OK. In any other status it makes a new number, and
    ''' AutoID's result is not used.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            Dim _frm As New ALL.JS_frmEntryIDChange() With {.TransID = TransID, .TransName = Me.Text, .RowID = lblMRowID.Text, .EntryID1 = txtDocumentID.Text, .EntryID2 = txtDocumentID.Text}
            If _frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtDocumentID.Text = _frm.EntryID2
            End If
        Else
            AutoID()
        End If
    End Sub

    ' Add Row
    Private Sub DataAddRow()
        ' New rows can be added by hand only while both labels are empty.
        If Not lblSQID.Text.Equals("") Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        JS_sDataAddRow(_dtD)
        ' The link columns are set to empty strings rather than left null. The store defaults to
        ' the StoreID1 column of the selected profile.
        With _dtD.Rows(_dtD.Rows.Count - 1)
            .Item("SQMRowID") = ""
            .Item("SQDRowID") = ""
            .Item("SOMRowID") = ""
            .Item("SODRowID") = ""
            .Item("PRowID") = ""
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With
    End Sub
    ' AUTO ID
    Private Function AutoID() As Boolean
        ' Returns True unless a check fails or number generation fails.
        AutoID = True
        'Truong hop khong nhay so tu dong
        If _Trans.IsAuto = False Then
            ' With manual numbering, the only rule is that txtDocumentID passes JS_fErrorPro; a
            ' True result from that check means failure.
            If JS_fErrorPro(txtDocumentID, Status) Then Return False
            Return True
        End If

        'Neu Trong che do Browse hoac Sua thi khong tu dong nhay so
        If Status = 3 Then Return True

        'Truong hop Nhay Nhay so tu dong
        If JS_fErrorPro(cmbCusObjectID, Status) Or JS_fErrorPro(cmbProfileID, Status) Then Return False

        ' The generator needs the branch, transaction, profile, customer and document date. On
        ' success it fills the number and keeps the generator's text in Tag.
        Dim _frm As New JS_Automatic()
        With _frm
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
                ' When generation fails, clears both the number and its Tag so that no stale value
                ' remains.
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                AutoID = False
            End If

        End With
    End Function
    '------------------------------------
    'Tinh lai Qty
    '------------------------------------
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            ' Gets the factor again from the item and its two units whenever InvQty is edited or
            ' the factor is 0.
            If _ColName.Equals("InvQty") OrElse .Item("Factor", _iRow).Value = 0 Then .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            ' Derives VolQty from InvQty times Factor, rounded by the rules of the VolUMID unit.
            ' InvQty 2 with Factor 12 gives VolQty 24.
            If _ColName.Equals("InvQty") OrElse _ColName.Equals("Factor") Then .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
            ' When VolQty is edited, one of four cases sets either InvQty or Factor from it, in
            ' the order tested below.
            If _ColName.Equals("VolQty") Then
                'Neu quy cach giong nhau thi bang 1.
                If IsSameUM(_iRow) Then
                    .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                    .Item("Factor", _iRow).Value = 1
                    'Truong hop khong chia duoc thi de = 0
                ElseIf JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                    If .Item("Factor", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = 0 Else .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                ' If the factor is not fixed and InvQty is still 0, InvQty is derived from the
                ' factor.
                ElseIf .Item("InvQty", _iRow).Value = 0 Then
                    .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                Else
                    ' Otherwise InvQty stays as it is and the factor follows it. VolQty 24 with
                    ' InvQty 2 gives Factor 12.
                    .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                End If
            End If
        End With
        ' After the quantities settle, gets the price and then runs the amount chain from InvUnit.
        SellPrice(_iRow)
        AmtCalc("InvUnit", _iRow)
    End Sub

    '------------------------------------
    'Tinh Don Gia 
    '------------------------------------
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    ' Amount 1200 with VolQty 24 gives VolUnit 50.
                    If .Item("VolQty", _iRow).Value <> 0 Then .Item("VolUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("VolQty", _iRow).Value Else .Item("VolUnit", _iRow).Value = 0
                Case "VolUnit"
                    If .Item("InvQty", _iRow).Value <> 0 Then .Item("InvUnit", _iRow).Value = .Item("OrglAmtBefDisc", _iRow).Value / .Item("InvQty", _iRow).Value Else .Item("InvUnit", _iRow).Value = 0
                ' When the amount itself is edited, both unit prices are derived from it.
                Case "OrglAmtBefDisc"
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub
    '------------------------------------
    'Tinh Amt 
    '------------------------------------
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' Sets the amount from whichever quantity and unit price pair was edited, then brings the
        ' other unit price into line.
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

            ' The base currency amount is always converted from the original amount with the
            ' current currency and rate.
            .Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        End With
        ' Always continues with the discount percent, so the discount is recomputed after any
        ' change to the amount.
        DiscCalc("DiscPercent", _iRow)
    End Sub

    '------------------------------------
    'Tinh Disc
    '------------------------------------
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    ' Discount = amount × percent / 100, rounded to _AP.DecOrgl decimals. 1200 at
                    ' 5 gives 60.
                    .Item("OrglAmtDisc", _iRow).Value = Decimal.Round(CDec(.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    ' When the discount amount is edited, the percent is derived back from it, and
                    ' it is 0 when the amount is 0.
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then .Item("DiscPercent", _iRow).Value = .Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value * 100 Else .Item("DiscPercent", _iRow).Value = 0
            End Select

            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
        End With
        VATCalc("VATID", _iRow)
    End Sub
    '------------------------------------
    'Tinh VAT
    '------------------------------------
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    ' VAT is computed in the base currency on the amount after discount,
                    ' BaseAmtBefDisc minus BaseAmtDisc, using the row's VATID (empty when null).
                    Dim _VATCls As New JS_VATCalc()
                    _VATCls.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    _VATCls.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _VATCls.IsOrgl = False
                    _VATCls.Calc()

                    .Item("BaseAmtBefVAT", _iRow).Value = _VATCls.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _VATCls.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _VATCls.AmtAftVAT
                ' When the VAT amount is edited by hand, only the total after VAT is rebuilt from
                ' it.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
            ' Original currency values are converted back from the base values, and the total
            ' after VAT is the sum of the converted parts.
            .Item("OrglAmtBefVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
        ' Commission is always recomputed from the unit commission at the end of the chain.
        ComCalc("ComUnit", _iRow)
    End Sub

    '------------------------------------
    'Tinh ComAmt
    '------------------------------------
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit"
                    ' Commission amount = InvQty × ComUnit, rounded to _AP.DecOrgl decimals. 10 ×
                    ' 2.5 gives 25.
                    .Item("ComOrglAmt", _iRow).Value = Decimal.Round(CDec(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value), _AP.DecOrgl)
                Case "ComOrglAmt"
                    ' When the commission amount is edited, the unit commission is derived from
                    ' it, and it is 0 when InvQty is 0.
                    If .Item("InvQty", _iRow).Value <> 0 Then .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value Else .Item("ComUnit", _iRow).Value = 0
            End Select

            .Item("ComBaseAmt", _iRow).Value = JS_fOrgl2Base(cmbOrglID.Text, .Item("ComOrglAmt", _iRow).Value, nudOrglRate.Value)
        End With
    End Sub
    ' Tinh lai Amt theo Orgl
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        ' Does nothing while Status is 1 or lower.
        If Status <= 1 Then Exit Sub
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ' Runs the whole chain again for each row from InvUnit, so every base currency
                ' column picks up the new rate. Totals are then refreshed once.
                AmtCalc("InvUnit", i)
            Next
            .Summary()
        End With
    End Sub
End Class
