' Validates and saves a retail selling document, and adds item lines from scanned codes. BefSave
' is the gate before any save. It runs the header checks in BefDetail, drops grid lines with no
' item and retotals, checks required cells, store access and stock, and checks the stamp when
' Status is 3. SaveDetail then sends the detail rows in _dtD to a temporary table under the form's
' RowID. A code scanned into txtItemSeri goes to LoadBC, which sets the VIP row or merges item
' lines into _dtD and prices each new line through SellPrice. Header handlers copy defaults
' between fields, and several do nothing while Status is 1 or lower.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Lang
Imports Cyvotor.SI
Imports Cyvotor.ALL

Partial Public Class RM_frmSellingItem
    Inherits JS_Form

#Region "Save"
    ''' <summary>
    ''' Returns True only when the changed rows reached the stored procedure. Any exception is shown
    ''' to the user and leaves the result False. The connection is disposed in Finally on every
    ''' path.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim SQLCm, cmd As SqlCommand
        cmd = New SqlCommand()
        SQLCm = New SqlCommand()
        Dim cnn As SqlConnection, da As SqlDataAdapter
        cnn = New SqlConnection(AP_Code.CNN)
        da = New SqlDataAdapter()

        Try
            Me.dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Unchanged rows are flagged Added, so every live line is sent again, not only the
            ' edited ones. iRow counts by table index, so with rows A (deleted), B and C, B gets 2
            ' and C gets 3.
            For i As Integer = 0 To _dtD.Rows.Count - 1
                ' Deleted rows are skipped here and are also left out of the change set taken
                ' below, so no delete reaches the database.
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then Continue For
                If _dtD.Rows(i).RowState = DataRowState.Unchanged Then
                    _dtD.Rows(i).SetAdded()
                End If
                _dtD.Rows(i).Item("iRow") = i + 1
                _dtD.Rows(i).EndEdit()
            Next
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cnn
                ' A timeout of 0 lets the command run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "RM_spSellingItemDetailTmp_Save"
                ' Each parameter is bound by source column name, so _dtD must carry columns with
                ' these exact names; the adapter fills the values row by row.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                .Parameters.Add("@ItemSeri", SqlDbType.VarChar, 50, "ItemSeri")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")
                .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@AmtCost", SqlDbType.Decimal, 20, "AmtCost")
                .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 20, "InvAcctID")
                .Parameters.Add("@CostAcctID", SqlDbType.VarChar, 20, "CostAcctID")
                .Parameters.Add("@SaleAcctID", SqlDbType.VarChar, 20, "SaleAcctID")
                .Parameters.Add("@DiscAcctID", SqlDbType.VarChar, 20, "DiscAcctID")
                .Parameters.Add("@IsBuy", SqlDbType.Bit, 20, "IsBuy")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' @SessionID is the form's RowID and is the same for every row sent.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same procedure call as added ones.
            da.UpdateCommand = da.InsertCommand
            Dim daT As DataTable = _dtD.GetChanges(DataRowState.Modified Or DataRowState.Added)
            ' GetChanges gives Nothing when no row is added or modified; nothing is sent and the
            ' result is still True.
            If Not daT Is Nothing Then da.Update(daT)
            SaveDetail = True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Gets a new number for transaction code RI from the branch, customer and document date. It
    ''' returns True without change when Status is 3. It returns False when the customer fails its
    ''' check or no number is created, and in that case the ID box and its Tag are emptied.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim Automatic As JS_Automatic
        AutoID = True
        If Status = 3 Then Return True
        If Funs.JS_fErrorPro(cmbCusObjectID, Status, "") Then Return False
        Automatic = New JS_Automatic
        With Automatic
            .BranchID = cmbBranchID.Text
            .iData = 1
            .TransID = "RI"
            .ObjectID = CStr(cmbCusObjectID.Text)
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                ' The Tag keeps the AutomaticText given with the new number.
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                AutoID = False
            End If

        End With
    End Function

    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' A saved bill changes its number through the dialog; a new one takes the next number.
        If Status = 1 Then
            ' The dialog opens with both old and new ID equal to the current number; the new value
            ' is taken only on OK.
            With New JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            ' The result is not used here; on failure the ID box is simply left empty.
            AutoID()
        End If
    End Sub

#End Region

#Region "Required"
    ''' <summary>
    ''' Checks run in tab order. The first failing group selects the tab holding the bad field and
    ''' stops, so later groups are not checked. Or evaluates every call, so every field in a group
    ''' is checked, not just up to the first failure.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' ----- Required: tab Cột vải
        If Funs.JS_fErrorPro(txtVIPMobile, Status, "") _
            Or Funs.JS_fErrorPro(txtVIPName, Status, "") _
            Or Funs.JS_fErrorPro(cmbVIPTypeID, Status, "") _
            Or Funs.JS_fErrorPro(cmbRetailID, Status, "") _
            Then
            sptDetail.SelectedTabIndex = 0
            Return False
        End If

        ' ----- Required: tab Chứng từ. 
        If Funs.JS_fErrorPro(txtMemoVN, Status, "") _
            Or Funs.JS_fErrorPro(cmbCusObjectID, Status, "") _
            Or Funs.JS_fErrorPro(cmbSalesmanID, Status, "") _
            Or Funs.JS_fErrorPro(cmbProfileID, Status, "") _
            Or Funs.JS_fErrorPro(cmbBranchID, Status, "") _
            Or Funs.JS_fErrorPro(cmbShiftID, Status, "") _
            Then
            sptDetail.SelectedTabIndex = 1
            Return False
        End If

        ' IsDenySelling is read from the selected customer row of the combo.
        If CBool(cmbCusObjectID.ColValue("IsDenySelling")) Then
            AP_Err.SetError(cmbCusObjectID, "Đối tượng này bị cấm bán hàng.")
            sptDetail.SelectedTabIndex = 1
            Return False
        End If

        If Not Funs.JS_fDateVerified(cldDocumentDate, TransID) Then
            sptDetail.SelectedTabIndex = 1
            Return False
        End If

        ' For retail types 01 and 04 a positive total must be covered: with 500 due, 400 fails and
        ' 500 or 600 passes. A total of zero or below must be matched exactly, so -200 needs -200.
        ' Other retail types skip this check.
        Select Case cmbRetailID.Text
            Case "01", "04"
                If nudBaseAmtAftVAT.Value > 0 Then
                    If nudBasePayAmt.Value < nudBaseAmtAftVAT.Value Then
                        AP_Err.SetError(nudBasePayAmt, "Anh/Chị chưa nhập số tiền khách trả.")
                        sptDetail.SelectedTabIndex = 0 : Return False
                    End If
                Else
                    If nudBasePayAmt.Value <> nudBaseAmtAftVAT.Value Then
                        AP_Err.SetError(nudBasePayAmt, "Anh/Chị chưa nhập số tiền Trả lại cho khách.")
                        sptDetail.SelectedTabIndex = 0 : Return False
                    End If
                End If
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Each step returns False at its first failure, in this order: header, invoice remark default,
    ''' accounts, removal of empty lines and retotal, cells, stores, stock, then stamp.
    ''' _IsCalculating is cleared first.
    ''' </summary>
    Private Function BefSave() As Boolean
        _IsCalculating = False

        AP_Err.Clear()
        If Not BefDetail() Then Return False

        ' An empty invoice remark takes the item name of the first grid line.
        If txtInvRemarks.Text.Equals("") AndAlso dgvDetail.RowCount > 0 Then
            txtInvRemarks.Text = dgvDetail.Item("ItemName", 0).Value
        End If
        If Funs.JS_fErrorPro(cmbDebtAcctID, Status, "") Or Funs.JS_fErrorPro(cmbVATAcctID, Status, "") Then
            sptDetail.SelectedTabIndex = 1
            Return False
        End If

        'Requied grid
        Subs.JS_sDelNull(_dtD, "ItemID")
        ' Mono rebinds the grid when the empty lines go and leaves its totals bar at no rows: the totals are taken anew.
        Summary()
        ' Fails when at most one grid row is left and the after-VAT total is zero.
        If dgvDetail.RowCount <= 1 AndAlso dgvDetail.SummaryGet("BaseAmtAftVAT") = 0 Then
            Subs.JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        If Not RequiredCellD() Then Return False
        'check store xem có được truy xuất hay không
        If Not Funs.JS_fCheckStoreAllow(dgvDetail, "StoreID") Then
            Return False
        End If
        'Kiem tra ton kho
        If Not CheckItemBal() Then Return False
        'Check Stamp khi add Updadte
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            ' The stamp fetched for this MRowID must equal the one held in lblStampID; any
            ' difference blocks the save.
            If String.Compare(_Stamp.StampGet(), lblStampID.Text) <> 0 Then
                Subs.JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                                 "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                                 "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                sptDetail.SelectedTabIndex = 0
                Return False
            End If
        End If

        'Cho phép lưu
        Return True
    End Function

    ''' <summary>
    ''' Marks every missing required cell instead of stopping at the first one. It also makes a
    ''' hidden column visible when it holds an error, so the mark can be seen. On failure it
    ''' switches sptBarcode to its first tab.
    ''' </summary>
    Private Function RequiredCellD() As Boolean
        RequiredCellD = True

        With dgvDetail
            .ErrorClear()
            Dim tmpBool As Boolean
            For i As Integer = 0 To CInt(.RowCount - 1)
                'Bo qua dong cuoi
                If Funs.JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") AndAlso i = .RowCount - 1 Then Continue For

                If Funs.JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                    .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    RequiredCellD = False
                End If

                If Funs.JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("StoreID").Visible = True
                    RequiredCellD = False
                End If

                If Funs.JS_fIsNull(.Item("VATID", i).Value, "").Equals("") Then
                    .Item("VATID", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("VATID").Visible = True
                    RequiredCellD = False
                End If

                ' When IsSeri reads as 1, the line needs a serial and its quantity must be exactly
                ' 1.
                If Funs.JS_fC01(.Item("IsSeri", i).Value) = 1 Then
                    If Funs.JS_fIsNull(.Item("ItemSeri", i).Value, "").Equals("") Then
                        .Item("ItemSeri", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ItemSeri").Visible = True
                        RequiredCellD = False
                    End If
                    If .Item("InvQty", i).Value <> 1 Then
                        .Item("InvQty", i).ErrorText = "Sản phẩm quản lý theo số Seri/Imei thì Số lượng luôn bằng 1."
                        .Columns("InvQty").Visible = True
                        RequiredCellD = False
                    End If
                End If
                ' A line with quantity and unit price but a zero amount before VAT is passed to
                ' AmtCalc as if InvUnit had just changed.
                If .Item("InvQty", i).Value <> 0 AndAlso .Item("InvUnit", i).Value <> 0 AndAlso .Item("BaseAmtBefVAT", i).Value = 0 Then
                    Me.AmtCalc("InvUnit", i)
                End If
            Next

        End With

        If Not RequiredCellD Then
            sptBarcode.SelectedTabIndex = 0
        End If
    End Function

    ''' <summary>
    ''' Passes at once when negative stock is allowed, the grid is read-only or it has no rows.
    ''' Otherwise every grid row is loaded into AP_ItemDetailBal with color ZZZ and size 0. Del and
    ''' then Save are called for this session, branch and document, and BalCheck gives the result.
    ''' </summary>
    Private Function CheckItemBal() As Boolean
        'Neu cho ton am thi out
        If _RM.IsAllowLessZero Then Return True
        'Neu Chi cho xem thi out
        If dgvDetail.ReadOnly Then Return True

        CheckItemBal = True
        If dgvDetail.RowCount <= 0 Then Return CheckItemBal

        Dim ItemDetailBal As New AP_ItemDetailBal
        'Day du lieu vao
        With dgvDetail
            For i As Integer = 0 To CType(.RowCount - 1, Integer)
                ' InvQty is passed twice, once in each of the last two arguments.
                ItemDetailBal.RowAdd(.Item("ItemID", i).Value, "ZZZ", 0 _
                                 , .Item("StoreID", i).Value _
                                 , Funs.JS_fIsNull(.Item("LocationID", i).Value, "") _
                                 , "" _
                                 , Funs.JS_fIsNull(.Item("ItemSeri", i).Value, "") _
                                 , .Item("InvQty", i).Value _
                                 , .Item("InvQty", i).Value)

            Next
            With ItemDetailBal
                .SessionID = RowID
                .BranchID = cmbBranchID.Text
                .MRowID = lblMRowID.Text
                .iData = 1
                .Del()
                .Save()
                If Not .BalCheck Then
                    CheckItemBal = False
                End If
            End With
        End With
    End Function
#End Region

#Region "Cac su kien"
    ''' <summary>
    ''' The button and the Enter key share one path: a non-empty code is loaded, then the box is
    ''' cleared and refocused for the next scan.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not txtItemSeri.Text.Equals("") Then LoadBC(CStr(txtItemSeri.Text))
        txtItemSeri.Text = ""
        txtItemSeri.Focus()
    End Sub

    Private Sub txtItemSeri_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemSeri.KeyDown
        ' KeyData includes modifiers, so only a bare Enter triggers this; Shift+Enter does not.
        If e.KeyData = Keys.Enter Then
            If Not txtItemSeri.Text.Equals("") Then LoadBC(CStr(txtItemSeri.Text))
            txtItemSeri.Text = ""
            txtItemSeri.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the code together with the current quantity, and an empty result does nothing. When
    ''' the first row has iType 1, only lblVIPRowID is set and no lines are added. Otherwise every
    ''' returned row becomes an item line.
    ''' </summary>
    Private Sub LoadBC(ByVal _ItemSeri As String)
        Dim dt As New DataTable
        Dim Para() As String = {"@ItemSeri", "@InvQty"}
        Dim Arr() As Object = {_ItemSeri, nudInvQty.Value}

        dt = Data.JS_fReturnDataTable("RM_spSellingItemDetail_BC", Para, Arr, True)
        If dt.Rows.Count <= 0 Then Return
        If dt.Rows(0).Item("iType") = 1 Then
            lblVIPRowID.Text = dt.Rows(0).Item("VIPRowID")
        Else
            For i As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    ' The cost, sale and discount accounts come from AcctID2, AcctID3 and AcctID4
                    ' of the selected profile, and the store from _RM.
                    .Item("CostAcctID") = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID2"), "")
                    .Item("SaleAcctID") = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID3"), "")
                    .Item("DiscAcctID") = Funs.JS_fIsNull(cmbProfileID.ColValue("AcctID4"), "")
                    .Item("StoreID") = _RM.StoreID
                End With
            Next i

            ' New lines land where the grid's new-entry row was, or after the last row when there
            ' is none. With lines at 0 to 2, the new row at 3 and two rows returned, SellPrice
            ' runs for rows 3 and 4.
            Dim iFirst As Integer = If(dgvDetail.NewRowIndex >= 0, dgvDetail.NewRowIndex, dgvDetail.RowCount)
            _dtD.Merge(dt, True)
            For j As Integer = iFirst To iFirst + dt.Rows.Count - 1
                SellPrice(j)
            Next j
            ' The quantity returns to 1 only after item lines are added, not after a VIP scan.
            nudInvQty.Value = 1
        End If

    End Sub

    ''' <summary>
    ''' Runs only when the price matrix is on. It looks up the price for the row's item and quantity
    ''' for this customer, branch and date. A volume price goes to VolUnit, otherwise to InvUnit,
    ''' and AmtCalc works from that column. _IsCalculating is True only around these writes.
    ''' </summary>
    Private Sub SellPrice(ByVal _iRow As Integer)
        If Not _RM.IsPriceMatrix Then Return

        Dim oSellPrice As New SI.SellPrice
        With oSellPrice
            .OrglID = _AP.BaseID
            .ObjectID = cmbCusObjectID.Text
            .BranchID = cmbBranchID.Text
            .SellDate = cldDocumentDate.Value
        End With
        With Me.dgvDetail
            oSellPrice.ItemID = .Item("ItemID", _iRow).Value
            oSellPrice.ColorID = "ZZZ"
            oSellPrice.ItemSize = 0
            oSellPrice.InvQty = .Item("InvQty", _iRow).Value
            oSellPrice.Load()

            _IsCalculating = True
            If oSellPrice.IsVolPrice Then
                .Item("VolUnit", _iRow).Value = oSellPrice.VolUnit
                Me.AmtCalc("VolUnit", _iRow)
            Else
                .Item("InvUnit", _iRow).Value = oSellPrice.InvUnit
                Me.AmtCalc("InvUnit", _iRow)
            End If
            _IsCalculating = False
        End With
    End Sub  'Tu dong lay gia theo Bang gia

    ''' <summary>
    ''' Fills the invoice fields from the chosen customer and _RM while Status is above 1;
    ''' txtInvCode takes the same InvForm value as txtInvForm.
    ''' </summary>
    Private Sub cmbCusObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.SelectedIndexChanged
        If Status <= 1 Then Return
        txtInvName.Text = cmbCusObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbCusObjectID.ColValue("Address")
        txtTaxCode.Text = cmbCusObjectID.ColValue("TaxCode")
        txtInvBuyer.Text = cmbCusObjectID.ColValue("Buyer")
        cmbDebtAcctID.Text = cmbCusObjectID.ColValue("DebtRecAcctID")        'cap nhat tk cong no
        txtInvForm.Text = _RM.InvForm
        txtInvCode.Text = _RM.InvForm
        txtInvSeri.Text = _RM.InvSeri
    End Sub

    Private Sub cmbCusObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCusObjectID.DataChanged
        ' The salesman list is reloaded whenever the customer data changes, at any Status.
        cmbSalesmanID.ReLoad()
    End Sub

    Private Sub cmbRetailID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRetailID.SelectedIndexChanged
        ' When the retail type carries no ObjectID, the default customer in _RM is used.
        cmbCusObjectID.Text = Funs.JS_fIsNull(cmbRetailID.ColValue("ObjectID"), _RM.ObjectID)
        lblRetailName.Text = CStr(cmbRetailID.ColValue("RetailName"))
    End Sub

    Private Sub cmbShiftID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbShiftID.SelectedIndexChanged
        ' _ShiftID records the chosen shift only while Status is 2.
        If Status <> 2 Then Return

        _ShiftID = cmbShiftID.Text
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        If Status <= 1 Then Return
        ' VAT exemption and the VAT account follow the selected profile while Status is above 1.
        chkIsNoneVAT.Checked = CBool(cmbProfileID.ColValue("IsNoneVAT"))
        cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")

    End Sub

    Private Sub cldDocumentDate_DateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cldDocumentDate.DateChanged
        If Status <= 1 Then Return
        ' The invoice date follows the document date while Status is above 1.
        cldInvDate.Value = cldDocumentDate.Value
    End Sub

    ''' <summary>
    ''' Change due is payment minus total, recomputed when either one changes. Paying 600 on 500
    ''' shows 100, and a payment of -200 on a total of -200 shows 0.
    ''' </summary>
    Private Sub nudBasePayAmt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBasePayAmt.ValueChanged, nudBaseAmtAftVAT.ValueChanged
        nudBaseChangeAmt.Value = nudBasePayAmt.Value - nudBaseAmtAftVAT.Value
    End Sub
#End Region

End Class
