' Validates, saves and prints a selling order on this form, and lists its items for a balance
' report. The Save toolbar click creates a new session key in RowID. It then runs the pre-save
' checks, numbering and duplicate-number test, and calls Save, which writes the header through one
' stored procedure inside a transaction. Only after that succeeds does it reload, lock, audit-log
' and possibly auto-email. RowID is the shared key: Print, AutoEmail and btnIVB register their
' document or item lists under it before the report or mail runs. The status handler decides which
' controls are usable for each Status value.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL
Imports Cyvotor.CZ.Common
Imports Cyvotor.CZ.MenuCZ
Imports Cyvotor.FR


Partial Public Class SI_frmSellingOrder
    Inherits JS_Form

#Region "....Detail...."
    ''' <summary>
    ''' Checks every detail row and marks each bad cell with ErrorText, making its column visible so
    ''' the error can be seen. It returns False if any row fails, but it keeps going through all
    ''' rows. It also recalculates quantities and amounts on rows that drift, whether or not any
    ''' check fails.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            Dim i As Integer
            ' Clears the errors from the previous run so that only the current problems stay
            ' marked.
            .ErrorClear()
            Dim UpdateID As Boolean
            For i = 0 To .RowCount - 1
                ' A trailing row with no item is the grid's blank entry row and is skipped, but an
                ' empty item on any earlier row is reported below.
                UpdateID = JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") AndAlso i = .RowCount - 1
                If UpdateID Then Continue For

                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then ' Check Vật tư
                    .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("ItemID").Visible = True
                    RequiredCell = False
                End If
                If JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then ' Check Kho
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("StoreID").Visible = True
                    RequiredCell = False
                End If
                ' A factor of zero or below is treated as missing.
                If .Item("Factor", i).Value <= 0 Then ' Check UM
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    RequiredCell = False
                End If
                ' A factor of 1 is only allowed when IsSameUM accepts the row; otherwise it is
                ' flagged as if it were missing.
                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUM(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    RequiredCell = False
                End If

                'Check Màu sắc
                If JS_fC01(.Item("IsColor", i).Value) = 1 AndAlso JS_fIsNull(.Item("ColorID", i).Value, "").Equals("") Then
                    .Item("ColorID", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("ColorID").Visible = True
                    RequiredCell = False
                End If

                'Check Size
                If JS_fC01(.Item("IsSize", i).Value) = 1 AndAlso .Item("ItemSize", i).Value = 0 Then
                    .Item("ItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("ItemSize").Visible = True
                    RequiredCell = False
                End If

                ' Check VAT
                If JS_fIsNull(.Item("VATID", i).Value, "").Equals("") Then
                    .Item("VATID", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("VATID").Visible = True
                    RequiredCell = False
                End If

                'Check Lịch giao hàng
                If DateDiff(DateInterval.Day, CType(.Item("Date1", i).Value, Date), CType(.Item("Date2", i).Value, Date)) < 0 Then
                    .Item("Date1", i).ErrorText = "Từ ngày phải <= đến ngày."
                    .Columns("Date1").Visible = True
                    RequiredCell = False
                End If
                ' A delivery start date before the order date is flagged on the row and also on
                ' the document date control.
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CType(.Item("Date1", i).Value, Date)) < 0 Then
                    .Item("Date1", i).ErrorText = "Lịch giao hàng phải sau ngày đặt hàng"
                    .Columns("Date1").Visible = True
                    AP_Err.SetError(cldDocumentDate, .Item("Date1", i).ErrorText)
                    RequiredCell = False
                End If

                'Check Số lượng
                If .Item("VolQty", i).Value = 0 AndAlso Not .Item("InvQty", i).Value = 0 Then
                    .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập, Nếu không có, hãy xóa dòng này đi."
                    .Columns("VolQty").Visible = True
                    RequiredCell = False
                End If
                ' When both units match, InvQty must equal VolQty, so any difference is
                ' recalculated from InvQty.
                If Not .Item("InvQty", i).Value = .Item("VolQty", i).Value AndAlso IsSameUM(i) Then
                    QtyCalc("InvQty", i)
                End If

                ' Tính lại số lượng kế toán
                If .Item("IsFixedFactor", i).Value AndAlso JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1 Then
                    QtyCalc("InvQty", i)
                End If

                'Check đơn giá
                If Not .Item("InvQty", i).Value = 0 AndAlso JS_fABS(.Item("InvQty", i).Value * .Item("InvUnit", i).Value - .Item("OrglAmtBefDisc", i).Value) >= 10 Then AmtCalc("InvUnit", i)
            Next
        End With
    End Function
#End Region

#Region "....Toolbar...."
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick ' Bắt sự kiện ở button Lưu chứng từ
        ' Each save attempt gets a fresh session key, which is also passed to the stored procedure
        ' as @SessionID.
        RowID = JS_NewID()

        'Kiểm tra lỗi trước khi lưu chứng từ
        If Not BefSave() Then Exit Sub

        If Not SaveDetail() Then Exit Sub

        ' Tạo số cho id
        If Not AutoID() Then Exit Sub

        ' Check trùng id dòng
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Status is copied before saving so the audit entry matches the @iSave value that was
        ' sent, even if later steps change Status. A value of 2 is logged as Add and anything else
        ' as Edit.
        Dim iSave As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)  ' Gọi load Bảng chi tiết
            LockEdit()
            JS_sAuditLog(MenuID, IIf(iSave = 2, "Add", "Edit"), txtDocumentID.Text, 0)
            If _Trans.IsMsg Then ButtonStatus("MSG")
            ' AutoEmail runs only after a successful save, so the mail always refers to a stored
            ' order.
            AutoEmail()
        End If
    End Sub
    ''' <summary>
    ''' Sends the header fields to SI_spSellingOrder_Save on its own connection. It returns True
    ''' only after the transaction commits; any exception shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim Cmd As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim TRAN As SqlClient.SqlTransaction = Nothing
        Try
            CNN.Open()
            TRAN = CNN.BeginTransaction("A")
            With Cmd
                .Connection = CNN
                ' A CommandTimeout of 0 means ADO.NET waits without limit for the procedure to
                ' finish.
                .CommandTimeout = 0
                .Transaction = TRAN
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure  ' Gọi sp
                .CommandText = "SI_spSellingOrder_Save" ' Tên sp
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@CusObjectID", cmbCusObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@SalesmanID", cmbSalesmanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevPONumber", txtDevPONumber.Text)
                .Parameters.AddWithValue("@DevPODate", cldDevPODate.Value)
                .Parameters.AddWithValue("@DevCountDate", cldDevCountDate.Value)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevNotify", txtDevNotify.Text)
                .Parameters.AddWithValue("@DevPort1", txtDevPort1.Text)
                .Parameters.AddWithValue("@DevPort2", txtDevPort2.Text)
                .Parameters.AddWithValue("@DevPayment", txtDevPayment.Text)
                .Parameters.AddWithValue("@iSOType", nudiSOType.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                .Parameters.AddWithValue("@IsParentSO", chkIsParentSO.Checked)
                ' This save path always sends @IsCZ as 0.
                .Parameters.AddWithValue("@IsCZ", 0)
                .Parameters.AddWithValue("@IsBorrow", chkIsBorrow.Checked)
                .Parameters.AddWithValue("@BorrowID", cmbBorrowID.Text)
                .Parameters.AddWithValue("@BorrowAmt", nudBorrowAmt.Value)
                .Parameters.AddWithValue("@BorrowDate", cldBorrowDate.Value)
                .Parameters.AddWithValue("@BorrowDue", cldBorrowDue.Value)
                .Parameters.AddWithValue("@BorrowNotes", txtBorrowNotes.Text)
                ' The numbering text kept in the document number's Tag is passed on, or an empty
                ' string when the Tag is Nothing.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            TRAN.Commit()
            ' The binding source ends its edit only after the commit, so a failed save leaves the
            ' pending edit open.
            bds.EndEdit()
            Return True
        Catch ex As Exception
            ' The rollback has its own Try so that a failing rollback cannot hide the original
            ' error. One such case is TRAN still being Nothing because Open threw.
            Try
                TRAN.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            Cmd.Dispose()
        End Try
    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick ' Bắt sự kiện chưa lưu thì bỏ qua
        ' Discards unsaved header changes before locking the form and reloading the stored detail
        ' rows.
        _dt.RejectChanges()
        LockEdit()                  ' Gọi sp khóa tất cả các dữ liệu trên mãn hình
        LoadDetail(lblMRowID.Text)  ' Gọi sp Load phiếu
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction-type objects are rebuilt on every status change, so flags such
        ' as IsAuto and IsMsg reflect current settings.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status  ' Trạng thái giống nhau

        'Tab được chọn khi tạo chứng từ
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
            If cmbOrglID.Text = _AP.BaseID Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If

        dgvList.Enabled = CloseButton   ' Khóa lưới danh mục
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext
        btnSQID.Enabled = Not CloseButton
        btnSOID.Enabled = Not CloseButton

        btnExcel.Enabled = Not CloseButton AndAlso Status = 2
        btnReCalc.Enabled = Not CloseButton
        btnSQ.Enabled = Not CloseButton
        btnDelZero.Enabled = Not CloseButton
        btnPrice.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton

        btnEdit.Enabled = JS_ActionBar1.EditEnable AndAlso Status = 1   ' Enable nút Sửa
        btnSave.Enabled = False
        btnCB.Enabled = CBool(IIf(Status = 1, True, False))
        ' The list button is tied to CanEdit in Status 1, always enabled in Status 2 and disabled
        ' otherwise.
        btnID.Enabled = CBool(IIf(Status = 1, CanEdit, IIf(Status = 2, True, False)))  'Enable nút Danh mục
        JS_GridBar1.Enabled = CBool(IIf(Status > 1, True, False))   ' Enable Chi tiết VT


        ' In Status 3, the parent-order flag is locked once nudiStatus is above zero.
        If nudiStatus.Value > 0 AndAlso Status = 3 Then chkIsParentSO.Enabled = False

        ' The document number cannot be typed when numbering is automatic, or at any time in
        ' Status 3.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False

    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Builds a document list under RowID and then prints it. On tab 1 the list holds only the open
    ''' order. On other tabs it holds the MRowID of each row with a selected DocumentID cell; cells
    ''' in other columns are ignored.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim Doc As New AP_DocumentList
        Doc.SessionID = RowID
        If SuperTabControl1.SelectedTabIndex = 1 Then
            Doc.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(dgvList.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                        Doc.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                    End If
                Next
            End With
        End If

        Doc.Save()
        ' For "Email", the saved list is kept and nothing is printed, so AutoEmail can use the
        ' same session list.
        If _PrintID.Equals("Email") Then Exit Sub
        Dim listemail As New JS_EmailList(cmbCusObjectID.ColValue("ObjectName"), cmbCusObjectID.ColValue("Email"))
        Dim MenuR As New JS_MenuRun
        With MenuR
            ' The module is taken from the first two characters of TransID, and the menu from the
            ' print ID passed in.
            .ModuleID = Mid(TransID, 1, 2)
            .MenuID = _PrintID
            .SessionID = RowID
            .EmailList = listemail.Emails
            .CanPrt = CanPrt
            .iPri = iPri
        End With

        JS_PrintCZ(MenuR)

        ' The session list is removed after printing, which does not happen on the "Email" path.
        Doc.Del()
    End Sub
    ''' <summary>
    ''' Loads the automatic-mail settings for transaction "SO" and the current user. It sends only
    ''' when IsAuto is set, with the order number in the subject and body.
    ''' </summary>
    Private Sub AutoEmail()
        Dim aMail As New UT_clsAutoMail
        With aMail
            .TransID = "SO"
            .UserID = JS_UserID
            .Subject = "Đơn hàng: " & txtDocumentID.Text
            .Msg = "Đơn hàng: " & txtDocumentID.Text
            .DataGet()
        End With

        If Not aMail.IsAuto Then Exit Sub

        ' This stores the current order under RowID for the mail report without printing it.
        Me.Print("Email")
        Dim listemail As New JS_EmailList(cmbCusObjectID.ColValue("ObjectName"), cmbCusObjectID.ColValue("Email"))
        Dim MenuR As New JS_MenuRun
        With MenuR
            ' Unlike Print, the module and menu here are fixed as SI and SO rather than taken from
            ' TransID.
            .ModuleID = "SI"
            .MenuID = "SO"
            .SessionID = RowID
            .EmailList = listemail.Emails
            .CanPrt = CanPrt
            .iPri = iPri
        End With

        With aMail
            .MenuRun = MenuR
            .AutoMail(True)
        End With
    End Sub
#End Region

#Region "....Buton...."
    ''' <summary>
    ''' Sends every detail row that has an item to an item list keyed by item, color and size.
    ''' Account, store and location are left blank and both quantities are 0. The list is then
    ''' stored under the session and printed.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub

        Dim invb As New AP_ItemList
        With dgvDetail
            Dim UpdateID As Boolean
            For i = 0 To .RowCount - 1
                UpdateID = JS_fIsNull(.Item("ItemID", i).Value, "").Equals("")
                ' Every row with an empty item is skipped, including earlier rows, not only the
                ' trailing one.
                If UpdateID Then Continue For

                invb.InvAcctID = ""
                invb.StoreID = ""
                invb.LocationID = ""
                invb.ItemID = .Item("ItemID", i).Value
                invb.ColorID = .Item("ColorID", i).Value
                invb.ItemSize = .Item("ItemSize", i).Value
                invb.InvQty = 0
                invb.VolQty = 0
                invb.RowAdd()
            Next
        End With

        With invb
            .SessionID = RowID
            .iData = 1
            ' Any earlier list under this session is deleted before the new rows are saved, so the
            ' report shows only the current detail.
            .Del()
            .Save()
            .Print()
        End With
    End Sub
#End Region

End Class
