' Backs a selling quotation form: it prints documents and item labels, saves the detail grid to
' the server through a stored procedure, assigns document numbers, and recalculates each detail
' row. The row calculations form one chain. A quantity edit runs QtyCalc, which calls AmtCalc,
' which calls UnitCalc and then DiscCalc; DiscCalc calls VATCalc, and VATCalc calls ComCalc. Every
' step reads and writes cells of the same dgvDetail row. Each step converts amounts between the
' original currency and the base currency using cmbOrglID and nudOrglRate, so both controls must
' hold the intended values before any step runs. The printing routines register their rows under
' the form's RowID as a session key before they call the print runner.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.ALL

Partial Public Class SI_frmSellingQuotation
    Inherits Cyvotor.Libs.JS_Form

#Region "Private Methods"
    ''' <summary>
    ''' Collects document row IDs and prints them. On tab index 1 it prints only the open document,
    ''' taken from lblMRowID. On any other tab it adds one MRowID for each selected cell in the
    ''' DocumentID column, so cells selected in other columns are ignored.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        '*------------------------------------------------
        '* Document Printing
        '*------------------------------------------------
        Dim _Doc As New AP_DocumentList
        _Doc.SessionID = Me.RowID
        If SuperTabControl1.SelectedTabIndex = 1 Then
            _Doc.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        _Doc.RowAdd(CStr(.Item("MRowID", .SelectedCells(i).RowIndex).Value))
                    End If
                Next
            End With
        End If
        ' The list is saved under SessionID = RowID before JS_PrintCZ runs with the same
        ' SessionID, so the print run can find these rows. The list is deleted only after printing
        ' returns.
        _Doc.Save()

        Dim _Emails As New JS_EmailList
        ' Builds the email list from the name and email columns of the selected object in
        ' cmbObjectID, and passes it to the print run.
        _Emails.Add(Me.cmbObjectID.ColValue("ObjectName"), Me.cmbObjectID.ColValue("Email"))

        Dim _Run As New JS_MenuRun
        With _Run
            .ModuleID = "SI"
            .MenuID = _PrintID
            .SessionID = RowID
            .EmailList = _Emails.Emails
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Run)

        _Doc.Del()
    End Sub

    ''' <summary>
    ''' Prints item labels for the detail rows. It does nothing when the grid has no rows. Each row
    ''' with a non-empty ItemID becomes one list entry with its item, color and size. Inventory
    ''' account, store and location are blank, and both quantities are zero.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then
            Exit Sub
        End If

        Dim _ItemList As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                    ' Rows without an ItemID jump past RowAdd to the label at the end of the loop,
                    ' so they are left out of the list.
                    GoTo GoiTiep
                End If
                _ItemList.InvAcctID = ""
                _ItemList.StoreID = ""
                _ItemList.LocationID = ""
                _ItemList.ItemID = CStr(.Item("ItemID", i).Value)
                _ItemList.ColorID = CStr(.Item("ColorID", i).Value)
                _ItemList.ItemSize = CInt(.Item("ItemSize", i).Value)
                _ItemList.InvQty = 0
                _ItemList.VolQty = 0
                _ItemList.RowAdd()
GoiTiep:
            Next
        End With

        With _ItemList
            .SessionID = RowID
            .iData = HT_itemfrom.CTHH
            ' Del runs before Save under this form's RowID, so entries left from an earlier print
            ' of the same session are removed before the new ones are stored and printed.
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    ''' <summary>
    ''' Sends every live row of _dtD to SI_spSellingQuotationDetailTmp_Save with the given session
    ''' ID. It returns True only when every step completes. Any exception is shown to the user and
    ''' the function returns False.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        '*------------------------------------------------
        '* Kiem tra tinh hop le cua du lieu tren luoi
        '*------------------------------------------------
        Dim _SaveDetail As Boolean = False
        Dim _SqlComIns As New SqlClient.SqlCommand ' Insert 
        Dim _SqlComUpd As New SqlClient.SqlCommand ' Update
        Dim _SqlConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim _sqlDap As New SqlClient.SqlDataAdapter
        Dim _dtChange As DataTable

        Try
            ' Kiem tra du lieu cac dong tren luoi
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Rang buoc du lieu trong luoi:
            For _RowCount As Integer = 0 To _dtD.Rows.Count - 1
                ' Deleted rows are skipped. Unchanged rows are marked Added so that GetChanges
                ' picks them up, which means every non-deleted row is sent on each save, not just
                ' the edited ones.
                If _dtD.Rows(_RowCount).RowState = DataRowState.Deleted Then Continue For
                If _dtD.Rows(_RowCount).RowState = DataRowState.Unchanged Then _dtD.Rows(_RowCount).SetAdded()
                ' iRow is the loop index, which also counts deleted rows. For example, if row 1 of
                ' rows 0, 1 and 2 is deleted, the saved rows get iRow 0 and 2.
                _dtD.Rows(_RowCount).Item("iRow") = _RowCount
                _dtD.Rows(_RowCount).EndEdit()
            Next
            ' Luu du lieu len Server
            If _SqlConnect.State <> ConnectionState.Open Then
                _SqlConnect.Open()
            End If

            _sqlDap.InsertCommand = _SqlComIns
            With _sqlDap.InsertCommand
                .Connection = _SqlConnect
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure

                .Parameters.Clear()

                .CommandText = "SI_spSellingQuotationDetailTmp_Save"

                ' Each parameter takes its value from the DataRow column named in the last
                ' argument. So column names in _dtD must match these source names, and RowID is
                ' sent as @SRowID.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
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
                .Parameters.Add("@ComUnit", SqlDbType.Decimal, 20, "ComUnit")
                .Parameters.Add("@ComBaseAmt", SqlDbType.Decimal, 20, "ComBaseAmt")
                .Parameters.Add("@ComOrglAmt", SqlDbType.Decimal, 20, "ComOrglAmt")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' @SessionID has a fixed value rather than a source column, so every row sent in
                ' this call carries the same session.
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Modified rows use the same procedure and parameters as Added rows, so the procedure
            ' handles both cases.
            _sqlDap.UpdateCommand = _sqlDap.InsertCommand

            '-------------------------------------------------------------------------------
            '-- Lay cac dong vua them, cap nhat tren luoi --
            '-------------------------------------------------------------------------------
            _dtChange = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when no row is Added or Modified. Update works on that
            ' copy, so the row states in _dtD itself are not accepted here.
            If Not _dtChange Is Nothing Then
                _sqlDap.Update(_dtChange)
            End If
            '-------------------------------------------------------------------------------
            _SaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Dispose closes the connection on both the success path and the error path.
            _SqlConnect.Dispose()
        End Try
        Return _SaveDetail
    End Function

    ''' <summary>
    ''' When Status is 1, opens the entry-ID change dialog with the current number as both the old
    ''' and the new ID. The new ID is written back only if the user confirms. Any other status
    ''' regenerates the number through AutoID and ignores its result.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            Dim _EntryID As New ALL.JS_frmEntryIDChange
            With _EntryID
                .TransID = Me.TransID
                .TransName = Me.Text
                .RowID = Me.lblMRowID.Text
                .EntryID1 = Me.txtDocumentID.Text
                .EntryID2 = Me.txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            '*(AUTO)*
            AutoID()
        End If
    End Sub

    Private Sub DataAddRow()
        '*------------------------------------------------
        '* Tao dong moi tu cau truc co san cua bang
        '*------------------------------------------------
        JS_sDataAddRow(_dtD)
    End Sub

    ''' <summary>
    ''' Returns False when a required field fails JS_fErrorPro or when number generation fails. If
    ''' the transaction is not auto-numbered, only a typed document ID is checked. Status 3 returns
    ''' True without generating a number.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _Auto As New JS_Automatic
        Dim _Result As Boolean = True

        ' Dinh dang tu dong sinh so chung tu
        If Not _Trans.IsAuto Then
            '*Document ID: Yeu cau nhap so chung tu
            If JS_fErrorPro(Me.txtDocumentID, Status, "") Then Return False
            Return True
        End If
        If Status = 3 Then Return True
        ' A customer or object must be chosen before generation, because its ID is passed to
        ' JS_Automatic along with the branch, transaction and document date.
        If JS_fErrorPro(Me.cmbObjectID, Status, "") Then Return False
        '====================================================================

        With _Auto
            .BranchID = Me.cmbBranchID.Text
            .iData = HT_typeID.KY_HIEU
            .TransID = Me.TransID
            .ObjectID = Me.cmbObjectID.Text
            .TransDate = Me.cldDocumentDate.Value
            ' On success, the generated number goes into Text and the generator's AutomaticText
            ' goes into Tag. On failure, both are cleared so that no stale number stays on the
            ' form.
            If .CreateID() Then
                Me.txtDocumentID.Text = .DocumentID
                Me.txtDocumentID.Tag = .AutomaticText
            Else
                Me.txtDocumentID.Text = ""
                Me.txtDocumentID.Tag = ""
                _Result = False
            End If
        End With

        Return _Result
        '=========================================
    End Function

    ''' <summary>
    ''' Reconciles the inventory quantity, the volume quantity and the conversion factor of one row
    ''' after the column _ColName was edited, then recalculates the row's amounts through AmtCalc.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' *-----------------------------------------------------------------------
        ' * Tu dong cap nhat lai so luong quy doi khi thay doi ma don vi tinh
        ' *-----------------------------------------------------------------------
        With dgvDetail
            ' The factor is fetched again from the item's unit pair whenever InvQty was edited or
            ' the current factor is 0. Otherwise a factor the user typed is kept.
            If _ColName.Equals("InvQty") OrElse .Item("Factor", _iRow).Value = 0 Then
                '--------------------------------------------------------
                ' Neu so quy doi gia dinh = 0: tu dong lay so quy doi dinh nhap theo do luong trong du lieu
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
                '--------------------------------------------------------
            End If

            '*Voi truong hop so luong da co gia tri (khac bang 0)
            '* Truong hop so luong quy cac bang du lieu
            '*------------------------------------------
            If _ColName = "InvQty" OrElse _ColName = "Factor" Then
                ' Cong thuc: So luong quy doi = So luong gia dinh * Factor
                .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
            ElseIf _ColName = "VolQty" Then
                ' Truong hop don vi gia dinh va don vi quy doi giong nhau.
                If IsSameUM(_iRow) Then
                    ' When both units are the same, the volume quantity is copied into InvQty and
                    ' the factor is forced to 1.
                    .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                    .Item("Factor", _iRow).Value = 1
                ElseIf JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                    '* Truong hop so luong phu thuoc vao HT so quy doi
                    If .Item("Factor", _iRow).Value = 0 Then
                        ' With a fixed factor, InvQty is derived from the factor. For example,
                        ' VolQty 36 with Factor 12 gives InvQty JS_fQtyRound(InvUMID, 3). A zero
                        ' factor gives InvQty 0 instead of dividing.
                        .Item("InvQty", _iRow).Value = 0
                    Else
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                    End If
                Else
                    ' Truong hop cho phep thay doi so luong quy doi
                    If .Item("InvQty", _iRow).Value = 0 Then ' Tinh lai so luong gia dinh
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                    Else ' Tinh lai he so quy doi
                        ' When the factor is not fixed and InvQty already has a value, the factor
                        ' is recomputed instead of the quantity. For example, VolQty 30 and InvQty
                        ' 2 give Factor 15.
                        .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                    End If
                End If
            End If
        End With

        '---------------------------------------------------------------------------------------
        ' So luong quy doi thay doi se dan den Thanh tien phai thay doi
        AmtCalc("InvUnit", _iRow)
    End Sub

    ''' <summary>
    ''' Derives one unit price from the pre-discount amount and the quantity on the other unit's
    ''' side. For example, when InvUnit is edited, an amount of 360 and a VolQty of 36 give a
    ''' VolUnit of 10. A zero quantity sets the price to 0 rather than dividing.
    ''' </summary>
    Private Sub UnitCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' *-----------------------------------------------------------------------
        ' * Tu dong cap nhat lai DON GIA khi da biet so luong + So tien
        ' *-----------------------------------------------------------------------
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
                ' After a direct amount edit, both prices are rederived, the volume price first
                ' and then the inventory price.
                Case "OrglAmtBefDisc"
                    ' Tu dong cap nhat don gia (Gia von tinh theo gia manh)
                    UnitCalc("InvUnit", _iRow)
                    UnitCalc("VolUnit", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sets the pre-discount amount from whichever price was edited, rederives the other price,
    ''' converts the amount to base currency, and then continues the chain. For example, InvQty 3
    ''' times InvUnit 120 gives 360.
    ''' </summary>
    Private Sub AmtCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "InvUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("InvQty", _iRow).Value * .Item("InvUnit", _iRow).Value
                    UnitCalc("InvUnit", _iRow)  ' Tu dong cap nhat don gia (Gia von tinh theo gia manh)
                Case "VolUnit"
                    .Item("OrglAmtBefDisc", _iRow).Value = .Item("VolQty", _iRow).Value * .Item("VolUnit", _iRow).Value
                    UnitCalc("VolUnit", _iRow)  ' Tu dong cap nhat don gia (Gia von tinh theo gia manh)
                Case "OrglAmtBefDisc"
                    ' When the amount itself was edited, it is kept as entered and only the unit
                    ' prices are rederived.
                    UnitCalc("OrglAmtBefDisc", _iRow)
            End Select
        End With

        '-----------------------------------------
        'Tinh tien theo quy doi than tien
        dgvDetail.Item("BaseAmtBefDisc", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, dgvDetail.Item("OrglAmtBefDisc", _iRow).Value, nudOrglRate.Value)
        '-----------------------------------------
        DiscCalc("DiscPercent", _iRow)

    End Sub

    ''' <summary>
    ''' Keeps the discount percentage and the discount amount consistent, then converts the discount
    ''' to base currency and continues to VATCalc.
    ''' </summary>
    Private Sub DiscCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        ' *-----------------------------------------------------------------------
        ' * Tu dong cap nhat Tien chiet khau
        ' *-----------------------------------------------------------------------
        With dgvDetail
            Select Case _ColName
                Case "DiscPercent"
                    ' For example, 360 at 5 percent gives 18, rounded to _AP.DecOrgl decimals.
                    .Item("OrglAmtDisc", _iRow).Value = Math.Round(CDec((.Item("OrglAmtBefDisc", _iRow).Value * .Item("DiscPercent", _iRow).Value) / 100), _AP.DecOrgl)
                Case "OrglAmtDisc"
                    If .Item("OrglAmtBefDisc", _iRow).Value <> 0 Then
                        ' The reverse case: an amount of 18 on 360 gives 5 percent. A zero
                        ' pre-discount amount gives 0 percent.
                        .Item("DiscPercent", _iRow).Value = (.Item("OrglAmtDisc", _iRow).Value / .Item("OrglAmtBefDisc", _iRow).Value) * 100
                    Else
                        .Item("DiscPercent", _iRow).Value = 0
                    End If
            End Select
            '-----------------------------------------
            'Tinh tien theo quy doi than tien
            .Item("BaseAmtDisc", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, dgvDetail.Item("OrglAmtDisc", _iRow).Value, nudOrglRate.Value)
            '-----------------------------------------
            VATCalc("VATID", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Computes VAT in base currency, then derives the original-currency figures from the base
    ''' results, and continues to commission.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim _tmpVAT As New JS_VATCalc
                    _tmpVAT.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    ' The taxable base is the base amount after discount. IsOrgl is False, so the
                    ' calculation is told the value is in base currency.
                    _tmpVAT.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    _tmpVAT.IsOrgl = False
                    _tmpVAT.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = _tmpVAT.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = _tmpVAT.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = _tmpVAT.AmtAftVAT
                ' When the VAT amount was typed in, only the after-VAT total is rebuilt, and the
                ' VAT amount is kept as entered.
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
            '======================================================================
            ' Ghi tu dong qua to dong ngoai te
            .Item("OrglAmtBefVAT", _iRow).Value = JS_fBase2Orgl(Me.cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, nudOrglRate.Value)
            ' Original-currency VAT amounts come from the base ones through JS_fBase2Orgl, which
            ' is the reverse of the direction used for the earlier amounts. The original-currency
            ' after-VAT total is their sum.
            .Item("OrglAmtVAT", _iRow).Value = JS_fBase2Orgl(Me.cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
            '======================================================================
            ComCalc("ComUnit", _iRow)
        End With
    End Sub

    ''' <summary>
    ''' Keeps the commission rate per inventory unit and the commission amount consistent, then
    ''' converts the amount to base currency.
    ''' </summary>
    Private Sub ComCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "ComUnit"
                    ' For example, InvQty 3 at a ComUnit of 2.5 gives 7.5, rounded to _AP.DecOrgl
                    ' decimals.
                    .Item("ComOrglAmt", _iRow).Value = Math.Round(CDec(.Item("InvQty", _iRow).Value * .Item("ComUnit", _iRow).Value), _AP.DecOrgl)
                Case "ComOrglAmt"
                    If .Item("InvQty", _iRow).Value <> 0 Then
                        ' A typed commission amount is divided back by InvQty. A zero InvQty gives
                        ' a rate of 0.
                        .Item("ComUnit", _iRow).Value = .Item("ComOrglAmt", _iRow).Value / .Item("InvQty", _iRow).Value
                    Else
                        .Item("ComUnit", _iRow).Value = 0
                    End If
            End Select
            '-----------------------------------------
            'Tinh tien theo quy doi than tien
            .Item("ComBaseAmt", _iRow).Value = JS_fOrgl2Base(Me.cmbOrglID.Text, dgvDetail.Item("ComOrglAmt", _iRow).Value, nudOrglRate.Value)
            '-----------------------------------------

        End With
    End Sub

    ''' <summary>
    ''' When the exchange rate changes and Status is above 1, reruns the whole calculation chain for
    ''' every row from its inventory price, so all base and original-currency amounts follow the new
    ''' rate.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Status <= 1 Then
            Return
        End If
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                AmtCalc("InvUnit", i)
            Next
            ' Summary runs once after all rows are recalculated, so the totals reflect the final
            ' values of every row.
            .Summary()
        End With
    End Sub

#End Region

End Class
