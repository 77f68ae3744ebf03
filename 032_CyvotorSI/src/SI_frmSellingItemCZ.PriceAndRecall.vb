' Recalls prices, discounts and sales orders for the selling-item form, and keeps linked detail
' rows in step. All of this works on the table _dtD, which backs both dgvItem and dgvAcct. Prices
' and discounts are looked up per grid row from matrix objects and written into that row with
' _IsCalculating raised; AmtCalc or DiscCalc is then called on the row. Recalling a sales order
' runs InfoSOID, LoadSOID and SOPRowID in that order, and SOPRowID ends with LockCell. Other
' members check delivered quantity against the order, save distinct length and width pairs as
' dimension colours, and update rows linked by PRowID when a parent row is deleted or resized.
Imports Cyvotor.Libs
Partial Public Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

#Region " Update Price "
    ''' <summary>
    ''' Reprices every grid row with recall set, so matrix prices are re-read even when the SO
    ''' matrix flags would otherwise skip them; AmtCalc on InvUnit then runs for each row even when
    ''' SellPrice already calculated from VolUnit.
    ''' </summary>
    Private Sub btnPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        For iCount As Integer = 0 To dgvItem.RowCount - 1
            Call SellPrice(iCount, True)
            Call AmtCalc("InvUnit", iCount)
        Next
    End Sub
#Region " Tinh Tien "
    ''' <summary>
    ''' A price is looked up only when the SI price matrix is on, and then only when the SO price
    ''' matrix is off or this is a recall; the discount step at the end runs in every case and
    ''' applies its own flags.
    ''' </summary>
    Private Sub SellPrice(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        If _SI.IsPriceMatrixSI Then
            If Not _SI.IsPriceMatrixSO OrElse _IsRecall Then

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''Get PriceMatrixSI
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Dim SI As New SellPrice
                With SI
                    .OrglID = Me.cmbOrglID.Text
                    .ObjectID = Me.cmbCusObjectID.Text
                    .BranchID = Me.cmbBranchID.Text
                    .SellDate = Me.cldDocumentDate.Value
                End With

                With dgvItem
                    ' PItemID returns the ItemID of the first row by iItem that shares this row's
                    ' PRowID, which may be this row itself; with no match it returns an empty
                    ' string.
                    SI.PItemID = PItemID(.Item("PRowID", _iRow).Value)
                    SI.ItemID = .Item("ItemID", _iRow).Value
                    SI.ColorID = .Item("ColorID", _iRow).Value
                    SI.ItemSize = 0
                    SI.InvQty = .Item("InvQty", _iRow).Value
                    SI.Load()
                    ' _IsCalculating is raised while the unit cell is written and AmtCalc runs,
                    ' then set back to its saved value rather than cleared, so a caller that
                    ' already had it raised keeps it raised.
                    Dim _Calc As Boolean = Me._IsCalculating
                    Me._IsCalculating = True
                    ' Volume pricing writes VolUnit and calculates from it; otherwise InvUnit is
                    ' written and used, so only one of the two columns changes.
                    If SI.IsVolPrice Then
                        .Item("VolUnit", _iRow).Value = SI.VolUnit
                        Call AmtCalc("VolUnit", _iRow)
                    Else
                        .Item("InvUnit", _iRow).Value = SI.InvUnit
                        Call AmtCalc("InvUnit", _iRow)
                    End If
                    Me._IsCalculating = _Calc
                End With
            End If
        End If

        Call SellDisc(_iRow, _IsRecall)

    End Sub
    Private Sub SellDisc(ByVal _iRow As Integer, ByVal _IsRecall As Boolean)
        If Not _SI.IsDiscMatrixSI Then Exit Sub
        ' With both discount matrices on, the lookup runs only on recall; with only the SI matrix
        ' on, it runs on every call.
        If _SI.IsDiscMatrixSO Then If _IsRecall = False Then Exit Sub

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''Get DiscountMatrixSI
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim SI As New SellDisc
        With SI
            .ObjectID = Me.cmbCusObjectID.Text
            .BranchID = Me.cmbBranchID.Text
            .SellDate = Me.cldDocumentDate.Value
        End With
        With dgvItem
            SI.ItemID = .Item("ItemID", _iRow).Value
            SI.ColorID = .Item("ColorID", _iRow).Value
            SI.ItemSize = 0
            SI.InvQty = .Item("InvQty", _iRow).Value
            SI.Load()
            Dim _Calc As Boolean = Me._IsCalculating
            Me._IsCalculating = True
            ' The discount percent is written under the same save-and-restore of _IsCalculating as
            ' the price in SellPrice.
            .Item("DiscPercent", _iRow).Value = SI.DiscPer
            Call DiscCalc("DiscPercent", _iRow)
            Me._IsCalculating = _Calc
        End With

    End Sub
    Private Function PItemID(ByVal _PRowID As String) As String
        ' Rows of _dtD with the given PRowID are ordered by iItem, and the first one's ItemID is
        ' taken.
        Dim dra = From row In _dtD Where row("PRowID") = _PRowID Select row Order By row("iItem")
        Dim _PItemID As String = ""
        If dra.Count > 0 Then _PItemID = dra(0)("ItemID")
        Return _PItemID
    End Function
#End Region

#End Region

#Region " RecallSO "
    Private Sub btnSOID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        ' A sales order can be recalled only while nudiStatus is zero, and a True result from
        ' JS_fErrorPro on the profile also stops it before the reader opens.
        If nudiStatus.Value > 0 Then Exit Sub

        If Cyvotor.Libs.Funs.JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub
        Dim SOID As New Cyvotor.ALL.JS_frmBarcodeRead
        With SOID
            .TransID = "SO"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' InfoSOID fills the header first; SOPRowID must follow LoadSOID because it
                ' rewrites PRowID values in the newly loaded table.
                Call InfoSOID(.EntryID)
                Call LoadSOID(.EntryID)
                '''''''''''''''''''''''''''''''''''''''''
                'Gan lai PRowID
                '''''''''''''''''''''''''''''''''''''''''
                Call SOPRowID()
                '''''''''''''''''''''''''''''''''''''''''
                'Gan lai SOID
                '''''''''''''''''''''''''''''''''''''''''
                lblSOID.Text = .EntryID
            End If
        End With

    End Sub
    Private Sub LoadSOID(ByVal _SOID As String)
        ' The detail table is replaced rather than merged, so rows entered before the recall leave
        ' the form, and both grids edit the same rows.
        _dtD = JS_fReturnDataTable("SI_spSellingItemDetail_SOID", _
             New String() {"@SOID"}, _
             New Object() {_SOID}, True)

        dgvItem.DataSource = _dtD
        dgvAcct.DataSource = _dtD

        For iCount As Integer = 0 To dgvItem.RowCount - 1
            With dgvAcct
                ' Account columns are overwritten on every row from the profile's AcctID2, AcctID3
                ' and AcctID4, and a null profile value becomes an empty string.
                .Item("CostAcctID", iCount).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID2"), "")
                .Item("SaleAcctID", iCount).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID3"), "")
                .Item("DiscAcctID", iCount).Value = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID4"), "")
            End With

            With dgvItem
                ' StoreID comes from the profile's StoreID1 only when the row has no store and the
                ' profile has one; a store already set on the order is kept.
                If CStr(JS_fIsNull(.Item("StoreID", iCount).Value, "")) = String.Empty AndAlso _
                    CStr(JS_fIsNull(cmbProfileID.ColValue("StoreID1"), "")) <> String.Empty Then _
                    .Item("StoreID", iCount).Value = cmbProfileID.ColValue("StoreID1")
            End With
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''Tinh tien va chiet khau
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            _IsCalculating = True
            ' QtyCalc runs with _IsCalculating raised, and the flag is set to False afterwards
            ' rather than restored.
            QtyCalc("InvQty", iCount)
            _IsCalculating = False

        Next
        '''''''''''''''''''''''''''''''''''''''''
        'Xoa dong rong
        '''''''''''''''''''''''''''''''''''''''''
        Cyvotor.Libs.JS_sDelNone(_dtD, "ItemID")

    End Sub
    Private Sub InfoSOID(ByVal _SOID As String)
        ' When no order matches, the header controls keep their values. Only SalesmanID and
        ' PaymentID are guarded against null.
        Dim SQL As String = "SELECT * FROM SI_tblSellingOrder WHERE (DocumentID=@SOID)"
        Dim dt As New DataTable
        dt = JS_fReturnDataTable(SQL, New String() {"@SOID"}, New Object() {_SOID}, False)
        Dim row As DataRow
        If dt.Rows.Count > 0 Then
            row = dt.Rows(0)
            cmbCusObjectID.Text = row("CusObjectID")
            cmbInvObjectID.Text = row("InvObjectID")
            cmbSalesmanID.Text = JS_fIsNull(row("SalesmanID"), "")
            cmbOrglID.Text = row("OrglID")
            cmbPaymentID.Text = JS_fIsNull(row("PaymentID"), "")
            txtMemoVN.Text = row("MemoVN")
        End If
    End Sub
#End Region

#Region " Advance "
    Private Function IsOverSO(ByVal _SessionID As String) As Boolean
        ' Returns False at once when the deny setting is off, and False when the procedure returns
        ' no rows. If the JS_fSumIf result over InvQtyDiff is zero, the user is asked whether to
        ' review before saving: Yes shows the error list and returns True, No returns False. Any
        ' other sum shows the list without asking and returns True. Whenever rows come back, the
        ' first detail tab is selected.
        If Not _SI.IsDenySIOverSO Then Return False
        IsOverSO = False
        Dim _InvQtyOverSO As Decimal = 0
        Dim msg As String
        Dim dt As DataTable = New DataTable
        dt = JS_fReturnDataTable("SI_spSellingItem_OverPO", New String() {"@MRowID", "@SessionID"}, New Object() {Me.lblMRowID.Text, _SessionID}, True)
        If dt.Rows.Count > 0 Then
            _InvQtyOverSO = JS_fSumIf(dt, "InvQtyDiff", "InvQtyDiff", 0, "<")
            Dim IsErrorList As Boolean = True
            If _InvQtyOverSO = 0 Then
                msg = "Tổng số lượng giao hàng đã LỚN HƠN (>) số lượng đơn hàng." & vbCrLf & "Anh/Chị có muốn kiểm tra lại trước khi Lưu không?"
                IsErrorList = (JS_fMsgBox(msg, MsgBoxStyle.YesNo, JS_Enum.JS_MsgImage.Question, JS_Enum.JS_MsgButton.Both) = Windows.Forms.DialogResult.Yes)
            End If
            If IsErrorList Then
                IsOverSO = True
                msg = "Anh/Chị không được giao hàng quá số lượng đơn hàng." & vbCrLf & _
                    "Xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng  đơn hàng (Số đơn hàng+%Dung sai)"
                JS_sErrorList(dt, msg)
            End If
            sptDetail.SelectedTabIndex = 0
        End If
    End Function
#End Region

#Region " Confirm "
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Dim Child As New JS_MenuRun
        With Child
            .IsThrilldown = True
            .ModuleID = "IV" : .MenuID = "IME"
            ' EntryID and RowID both take the same lblMRowID value.
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        ALL.MenuAll.JS_TransOpen(Child)
    End Sub
#End Region

#Region " Kick Huy "
    Private Function SaveColor() As Boolean
        SaveColor = True
        Try
            ' Length and Width are read as Decimal from every row, so a null in either throws and
            ' returns False through the Catch. Zero lengths are dropped after grouping, so each
            ' distinct non-zero pair is saved once.
            Dim Dimension = From row In _dtD _
                            Let Length As Decimal = row("Length"), Width As Decimal = row("Width") _
                            Group By Length, Width Into Count() _
                            Select Length, Width, Count _
                            Where Length <> 0
            ' A failed pair does not stop the loop; the result is False if any pair failed.
            For i As Integer = 0 To Dimension.Count - 1
                If Not SaveColorID(Dimension(i).Length, Dimension(i).Width) Then
                    SaveColor = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Private Function SaveColorID(ByVal _Length As Decimal, ByVal _Width As Decimal) As Boolean
        SaveColorID = False
        Dim cm As New SqlClient.SqlCommand, cn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            cn.Open()
            tran = cn.BeginTransaction("A")
            ' The ID and name use CInt-rounded length and width, while the saved Length, Width,
            ' Acreage and Perimeter keep the Decimal values. For 1200 by 600, Acreage is
            ' 1200*600/1000000 = 0.72 and Perimeter is (1200+600)*2/1000 = 3.6.
            Dim _ColorID As String = JS_fDimensionID(CInt(_Length), CInt(_Width))
            Dim _ColorName As String = JS_fDimensionName(CInt(_Length), CInt(_Width))
            Dim _Acreage As Decimal = _Length * _Width / 1000000
            Dim _Perimeter As Decimal = (_Length + _Width) * 2 / 1000

            With cm
                .Connection = cn
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spItemColorList_Save"
                .Parameters.AddWithValue("@ColorID", _ColorID)
                .Parameters.AddWithValue("@ColorName", _ColorName)
                .Parameters.AddWithValue("@Length", _Length)
                .Parameters.AddWithValue("@Width", _Width)
                .Parameters.AddWithValue("@Acreage", _Acreage)
                .Parameters.AddWithValue("@Perimeter", _Perimeter)
                .Parameters.AddWithValue("@IsDimension", 1)
                .Parameters.AddWithValue("@IsLocked", 0)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            Return True
        Catch ex As Exception
            ' Any error from the rollback itself is swallowed, and the function returns the False
            ' it was given at the start.
            Try : tran.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close() : cn.Dispose() : cm.Dispose()
        End Try
    End Function
#End Region

#Region " Del Row "
    Private Sub dgvItem_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvItem.UserDeletedRow
        ' The dependants to remove are chosen by the form's _RowID and _iItem, not by the row
        ' passed in the event.
        Call PRowDel(_RowID, _iItem)
    End Sub
    Private Sub PRowDel(ByVal _RowID As String, ByVal _iItem As Byte)
        ' A row with iItem zero has no dependant rows removed.
        If _iItem = 0 Then Exit Sub
        ' Committing first turns the grid's own deletion final before the linked rows are
        ' collected; they are gathered into a list and deleted afterwards, so the Rows collection
        ' is not changed during its own loop.
        _dtD.AcceptChanges()
        Dim dtRow As New List(Of DataRow)
        For Each row As DataRow In _dtD.Rows
            If row("PRowID").Equals(_RowID) Then dtRow.Add(row)
        Next
        For Each ItemRow As DataRow In dtRow
            ItemRow.Delete()
        Next
        ' After this second commit the deleted rows leave the table, so no Deleted row state
        ' remains for later save code.
        _dtD.AcceptChanges()
    End Sub
#End Region

#Region " ColorID Changed Select Phu thuoc "
    Private Sub ColorIDChanged(ByVal _iRow As Integer)
        ' Nothing is copied while Status is 1 or less, or for a row whose iItem is zero.
        If Me.Status <= 1 Then Exit Sub
        With dgvItem
            If .Item("iItem", _iRow).Value = 0 Then Exit Sub

            Dim _PRowID As String = .Item("RowID", _iRow).Value
            Dim _Length As Decimal = .Item("Length", _iRow).Value
            Dim _Width As Decimal = .Item("Width", _iRow).Value

            ' Length and width are copied to every other row whose PRowID equals this row's RowID.
            For i As Integer = 0 To .RowCount - 1
                If i = _iRow Then Continue For
                If .Item("PRowID", i).Value.Equals(_PRowID) Then
                    .Item("Length", i).Value = _Length
                    .Item("Width", i).Value = _Width
                End If
            Next
        End With
    End Sub
#End Region

#Region " So Sanh RowID, PRowID "
    Private Sub SOPRowID()
        ' Each row with a non-empty InvAcctID gives a pair: its CostAcctID is the old PRowID value
        ' and its InvAcctID is the new one.
        Dim dtRow = From row In _dtD _
                    Let InvAcctID As String = row("InvAcctID"), CostAcctID As String = row("CostAcctID"), SaleAcctID As String = row("SaleAcctID") _
                    Where Not InvAcctID.Equals("") _
                    Select RowID = InvAcctID, PRowID = CostAcctID
        If dtRow.Count > 0 Then
            ' The pairs are copied into a list before any PRowID in _dtD is rewritten.
            Dim lstRow As New List(Of Array)
            For i As Integer = 0 To dtRow.Count - 1
                lstRow.Add(New String() {dtRow(i).RowID, dtRow(i).PRowID})
            Next
            For i As Integer = 0 To lstRow.Count - 1
                For y As Integer = 0 To _dtD.Rows.Count - 1
                    ' Pairs are applied in order, so a value written by one pair can be rewritten
                    ' by a later one. With pairs (B from A) then (C from B), a row with PRowID A
                    ' ends up as C.
                    If _dtD.Rows(y)("PRowID").Equals(lstRow(i).GetValue(1)) Then
                        _dtD.Rows(y)("PRowID") = lstRow(i).GetValue(0)
                    End If
                Next
                _dtD.AcceptChanges()
            Next
        End If
        ' LockCell runs even when no pair was found.
        Call LockCell()
    End Sub
#End Region

End Class
