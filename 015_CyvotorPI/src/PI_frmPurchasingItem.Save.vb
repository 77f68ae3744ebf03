' Saves a purchasing document (purchase or return) and handles the related action-bar and toolbar
' buttons. A Save click runs a fixed chain of checks. SaveDetail stages the grid rows in a
' temporary detail table, and Save then writes the master record inside a transaction. Both calls
' tag their work with the same per-click RowID passed as @SessionID, which is how the master
' procedure can pair the header with the staged rows. StatusChanged enables and disables controls
' for the current mode. Print and the item-list button write rows to shared list tables under the
' session id, use them, and then clear them. IsOverDue checks document dates against the delivery
' schedule in _dtD.
Imports System.Drawing.Imaging
Imports System.Security.Permissions
Imports DevComponents.DotNetBar

Imports System.Data.SqlClient

Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Trans
Imports Cyvotor.Libs.Det

Imports Cyvotor.ALL

Imports Cyvotor.FR
Imports Cyvotor.Dock

Partial Public Class PI_frmPurchasingItem
    Inherits Cyvotor.Libs.JS_Form

#Region "Local Variables"

#Region "Báo động"

    ''' <summary>
    ''' Despite its name, returns True when the document passes and False only when some
    ''' delivery-schedule date in Date2 is late by at least _PI.iDenyOverDay days, showing an error
    ''' for the first such date. Example: with a limit of 3 and a document date of the 5th, a
    ''' schedule date of the 1st gives 4 days and fails, while the 3rd gives 2 days and passes.
    ''' </summary>
    Private Function IsOverDue() As Boolean
        ' A limit of zero or less turns the check off.
        If _PI.iDenyOverDay <= 0 Then Return True
        ' A grid without a Date2 column has no schedule to check against.
        If Not _dtD.Columns.Contains("Date2") Then Return True

        'Lấy về danh sách các ngày trong lịch nhận hàng
        Dim _lstD = From _m1 In _dtD _
                    Where IsDate(_m1!Date2) _
                    Group _m1 By g = CDate(_m1!Date2) Into Group _
                    Select g

        ' Rows whose Date2 is empty or not a date are dropped by the query, so a grid with no
        ' valid dates passes.
        If _lstD.Count <= 0 Then Return True

        'Duyệt qua từng dòng trong lịch nhận hàng, nếu cái nào bị quá hạn nhận hàng so với ngày phiếu hiện tại > qui định thì return false
        For i As Integer = 0 To _lstD.Count - 1
            ' Grouping by the date yields each distinct schedule date once, so repeated dates are
            ' checked a single time.
            Dim _iDate As Date = _lstD(i)
            ' Counts days from the schedule date to the document date, so the value is positive
            ' when the document is dated after the schedule and negative when it is earlier.
            Dim _iDay As Integer = CInt(DateDiff(DateInterval.Day, _iDate, cldDocumentDate.Value))

            ' Receipts dated on or before the schedule date (0 or fewer days) are never treated as
            ' late, whatever the limit.
            If _iDay > 0 AndAlso _iDay >= _PI.iDenyOverDay Then
                JS_sErrShow("Không được nhận hàng QUÁ HẠN lịch nhận hàng " & _PI.iDenyOverDay.ToString & " ngày." & vbCrLf & _
                            "Ngày lịch nhận hàng: " & _iDate.ToShortDateString, "Thông báo lỗi ...")
                Return False
            End If
        Next

        Return True
    End Function

#End Region

#End Region

#Region "Event handler"

#Region "Action Bar"

#Region "Save"

    ''' <summary>
    ''' Each step exits on failure and leaves the form in edit mode. The order matters: detail rows
    ''' are staged before the PO and location checks, and numbering happens before the duplicate
    ''' check.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh id per click becomes the @SessionID for both the staged detail rows and the
        ' master save, so rows from an earlier failed attempt are not picked up.
        RowID = JS_NewID()

        'Không cho phép lưu
        If Not BefSave() Then Exit Sub

        'Lưu dữ liệu lưới
        If Not SaveDetail() Then Exit Sub

        'Có vượt quá số lượng Đơn đặt hàng không?
        If IsOverPO() Then Exit Sub

        'Kiểm tra liên kết theo location (kho)
        If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub

        'Tăng số
        If Not AutoID() Then Exit Sub

        'Kiểm tra lặp đổi chứng từ và số ID
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            ' This runs after AutoID, so the number compared is the one that will actually be
            ' saved.
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Captured before Save and LockEdit so the audit entry reflects the mode the user saved
        ' from: status 2 is logged as "Add" and any other status as "Edit".
        Dim _StatusBefSave As Byte = Status

        'Lưu chứng từ
        If Save() Then
            ' Reloads the grid from the database so it shows what the procedure stored for this
            ' MRowID.
            LoadDetail(lblMRowID.Text)

            'Nếu lưu thành công thì Khóa chính xác những gì đang Edit
            LockEdit()

            'Audit log
            JS_sAuditLog(MenuID, IIf(_StatusBefSave = 2, "Add", "Edit"), txtDocumentID.Text, 0)

            'Nếu có câu thông báo
            If _Trans.IsMsg Then ButtonStatus("MSG")
        End If
    End Sub

    ''' <summary>
    ''' Sends every header field to PI_spPurchasingItem_Save inside one transaction. It returns True
    ''' only after the commit. Otherwise it rolls back, shows the error and returns False through
    ''' the initial Save = False.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False

        Dim _Cnn As New SqlConnection(AP_Code.CNN)
        Dim _Cmd As New SqlCommand

        Dim _Tran As SqlTransaction = Nothing

        Try
            _Cnn.Open()
            _Tran = _Cnn.BeginTransaction("A")
            With _Cmd
                ' A CommandTimeout of 0 lets the procedure run without a time limit, since it also
                ' processes the staged detail rows.
                .Connection = _Cnn : .CommandTimeout = 0 : .Transaction = _Tran : .Parameters.Clear() : .CommandType = CommandType.StoredProcedure

                .CommandText = "PI_spPurchasingItem_Save"

                'Khóa chính
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)

                'Thông tin chung
                'Số chứng từ, số ID, Local, Voucher Date, Due Date 
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DebtDate", cldDebtDate.Value)

                'Diễn giải
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)

                'Tien te, ty gia, nha cung cap, nguoi mua hang, giao hang tu,diem den, dieu khoan thanh toan
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbVenObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@BuymanID", cmbBuymanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)

                'Tab Kế toán
                .Parameters.AddWithValue("@DebtAcctID", cmbDebtAcctID.Text)
                .Parameters.AddWithValue("@VATAcctID", cmbVATAcctID.Text)
                .Parameters.AddWithValue("@TAXImpAcctID", cmbTAXImpAcctID.Text)
                .Parameters.AddWithValue("@VATImpAcctID", cmbVATImpAcctID.Text)
                .Parameters.AddWithValue("@ExciseAcctID", cmbExciseAcctID.Text)

                '-------Các giá trị thuộc loại mã Thống kê
                'Tab Theo dõi [Dự án, Hợp đồng, MGT Analysis code]
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)

                'Tab Theo doi 2 [Profile, Branch]
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)

                'Code add
                .Parameters.AddWithValue("@TransID", TransID)

                'Giá trị hóa đơn
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvCode", txtInvCode.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                ' The invoice number is derived from the numeric value, truncated to an integer,
                ' by JS_fInvNo, while the raw value is also sent separately as @InvValue.
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(CInt(nudInvValue.Value)))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
                .Parameters.AddWithValue("@InvDate", cldInvDate.Value)
                .Parameters.AddWithValue("@InvName", txtInvName.Text)
                .Parameters.AddWithValue("@InvAddress", txtInvAddress.Text)
                .Parameters.AddWithValue("@TaxCode", txtTaxCode.Text)
                .Parameters.AddWithValue("@InvBuyer", txtInvBuyer.Text)
                .Parameters.AddWithValue("@InvRemarks", txtInvRemarks.Text)
                .Parameters.AddWithValue("@InvMode", txtInvMode.Text)

                'Van chuyen
                .Parameters.AddWithValue("@TransporterID", cmbTransporterID.Text)

                'Dua vao cho
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text)

                '-----------Thuoc loai Tô khai
                'Để khai báo PN xuất tư xưởng
                .Parameters.AddWithValue("@DevSINumber", txtDevSINumber.Text)
                .Parameters.AddWithValue("@DevSIDate", cldDevSIDate.Value)
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)

                'Vòng lặp
                .Parameters.AddWithValue("@iData", nudiData.Value)

                'Vòng lặp duyệt
                .Parameters.AddWithValue("@iApp", nudiApp.Value)

                'Vòng lặp tình trạng
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)

                'Mua hang hay tra lai [0 la Mua; 1 la Tra]
                .Parameters.AddWithValue("@IsPT", IsPT)

                'Mức thuế tiêu thụ Đb có tách bên Tab kế toán
                .Parameters.AddWithValue("@IsNoneVAT", CType(chkIsNoneVAT, CheckBox).Checked)

                'Hàng nhập khẩu, mặc định nhập là False
                .Parameters.AddWithValue("@IsImport", CType(chkIsImport, CheckBox).Checked)

                ' The document number box's Tag may hold the automatically generated text; when
                ' the Tag is Nothing, an empty string is sent.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))

                'System
                .Parameters.AddWithValue("@SystemID", "")
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                'Save
                .Parameters.AddWithValue("@iSave", Status)
                ' Must equal the session id SaveDetail used for the temporary detail rows of this
                ' click.
                .Parameters.AddWithValue("@SessionID", RowID)

                'ExcecuteNonQuery
                .ExecuteNonQuery()
            End With

            ' The binding source edit is ended only after a successful commit, so a failed save
            ' leaves the pending edit open.
            _Tran.Commit()
            bds.EndEdit()

            Return True
        Catch ex As Exception
            ' The rollback is wrapped in its own Try. If Open or BeginTransaction failed, _Tran is
            ' still Nothing, and the rollback error must not replace the original message shown
            ' below.
            Try
                _Tran.Rollback()
            Catch ex1 As Exception
            End Try

            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and failure alike, so the connection is released even when the
            ' procedure throws.
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try

    End Function

#End Region

#Region "Undo"

    ''' <summary>
    ''' Discards uncommitted changes to the master table, returns the form to locked mode, and
    ''' reloads the grid for the current MRowID.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

#End Region

#Region "StatusChanged"

    ''' <summary>
    ''' Rebuilds the transaction settings for TransID on every status change. In statuses above 1 it
    ''' also reloads the AP and PI setups and switches to the detail tab.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status

        If Status > 1 Then
            _AP = New JS_APSetup : _PI = New JS_PISetup : sptList.SelectedTabIndex = 1

            'Tỷ giá
            If cmbOrglID.Text = _AP.BaseID Then
                nudOrglRate.Value = 1 : nudOrglRate.Enabled = False
            Else : nudOrglRate.Enabled = True
            End If
        End If

        ' The list grid and the helper buttons below are enabled in opposite cases of CloseButton,
        ' so the list can only be browsed when the helpers are off.
        dgvList.Enabled = CloseButton

        ' Rows cannot be added directly in the grid, and Enter moves to the next cell.
        dgvDetail.AllowUserToAddRows = False : dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext

        ' Excel import also requires status 2 or higher, on top of the CloseButton condition.
        btnExcel.Enabled = Not CloseButton AndAlso Status >= 2
        btnPO.Enabled = Not CloseButton
        btnPOID.Enabled = Not CloseButton
        btnIR.Enabled = Not CloseButton
        btnDelZero.Enabled = Not CloseButton
        btnPrice.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton

        ' In status 1 the number button depends on CanEdit and opens the change dialog. In status
        ' 2 it is always enabled and reruns AutoID. In any other status it is disabled.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        btnCB.Enabled = IIf(Status = 1, True, False)
        btnDP.Enabled = IIf(Status = 1, True, False)

        btnConfirm.Enabled = Status = 1

        ' Auto-numbered transactions and status 3 keep the document number read-only.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

#End Region

#Region "Print"

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Builds a list of master row ids under the session id, runs the report against that list, and
    ''' then deletes the list.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        'Khai bao

        Dim _List As New ALL.AP_DocumentList

        'Điều kiện lọc
        _List.SessionID = RowID

        ' On the detail tab only the open document is printed; on the list tab the selected rows
        ' are printed.
        If sptList.SelectedTabIndex = 1 Then
            _List.RowAdd(lblMRowID.Text)

        Else
            ' Only selected cells in the DocumentID column add a row, so selecting other columns
            ' of a row does not add it again. Each row whose DocumentID cell is selected adds its
            ' MRowID.
            For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                'Cột ID
                If dgvList.Columns(dgvList.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                    'SQL từ chính bảng _dt đưa vào danh sách
                    _List.RowAdd(dgvList("MRowID", dgvList.SelectedCells(i).RowIndex).Value)
                End If
            Next

        End If

        ' The list must be saved before printing so the report can read it; the Del afterwards
        ' removes it.
        _List.Save()

        'Gọi Menu Run
        Dim _Item As New JS_MenuRun
        With _Item
            .ModuleID = "PI" : .MenuID = _PrintID : .ReportID = TransID : .SessionID = _List.SessionID : .EntryID = lblMRowID.Text : .CanPrt = CanPrt
        End With

        CZ.MenuCZ.JS_PrintCZ(_Item)

        'Xoa du lieu trong list
        _List.Del()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Sends the detail grid's items to an item list and prints it. Empty store, location and
    ''' inventory account values and zero quantities are sent. Rows with no ItemID are skipped, and
    ''' an empty grid does nothing.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub

        Dim _List As New ALL.AP_ItemList

        For i As Integer = 0 To dgvDetail.RowCount - 1
            If JS_fIsNull(dgvDetail("ItemID", i).Value, "").Equals("") Then Continue For

            _List.InvAcctID = ""
            _List.StoreID = "" : _List.LocationID = ""
            _List.ItemID = CStr(dgvDetail("ItemID", i).Value)
            _List.ColorID = CStr(dgvDetail("ColorID", i).Value) : _List.ItemSize = dgvDetail("ItemSize", i).Value
            'May moi la so luong
            _List.InvQty = 0 : _List.VolQty = 0
            _List.RowAdd()
        Next

        'Xóa dữ liệu hiện tại
        With _List
            ' Del runs before Save, so rows already stored under this session id are cleared
            ' before the new ones are written.
            .SessionID = RowID : .iData = 1 : .Del() : .Save() : .Print()
        End With

    End Sub

    ''' <summary>
    ''' In status 1 the number is changed through a dialog that starts with the current number as
    ''' both old and new values; the text box is updated only on OK. In any other status a new
    ''' number is generated.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then

            With New JS_frmEntryIDChange()
                .TransID = TransID : .TransName = Me.Text : .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text

                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With

        Else : AutoID()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Stages all current grid rows in the temporary detail table through
    ''' PI_spPurchasingItemDetailTmp_Save, tagged with RowID. It returns True on success and False,
    ''' after showing the error, on any exception.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim CommandDungChung As New SqlCommand
        Dim CommandDetail As New SqlCommand
        Dim _Cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Dim dtChanged As DataTable

        Try
            ' Commits the cell being edited so its value is in _dtD before the rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            'Đánh số cột iRow trong _dtD

            For _Dem As Integer = 0 To _dtD.Rows.Count - 1
                'Kiểm tra dòng đó ddax bị xóa chưa

                If _dtD.Rows(_Dem).RowState = DataRowState.Deleted Then Continue For

                ' Unchanged rows are marked Added so that every surviving row, not only edited
                ' ones, is picked up by GetChanges and sent. Modified rows keep their state.
                If _dtD.Rows(_Dem).RowState = DataRowState.Unchanged Then
                    _dtD.Rows(_Dem).SetAdded()
                End If
                ' iRow is the row's position in the table, including deleted rows. Example: with
                ' three rows and the second deleted, the remaining rows get iRow 1 and 3.
                _dtD.Rows(_Dem)("iRow") = _Dem + 1

                _dtD.Rows(_Dem).EndEdit()

            Next

            'Update To Database

            '"DetailID", "InvAcctID",
            '1-"StoreID", "LocationID", "ItemID", "ColorID", "ItemSize", "Factor", "InvQty", "VolQty", "PkgQty"
            '2-"InvCost", "VolCost", "OrglAmtBefDisc", 
            '3-"BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc", "ExcisePercent", 
            '4-"ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt", "VATID",
            '5-"OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "Remarks"

            'Từ vựng DGV lên SQL

            If _Cnn.State <> ConnectionState.Open Then _Cnn.Open()

            ' Every row goes through the same procedure: the insert command is reused as the
            ' update command, so Added and Modified rows are handled alike.
            With da
                .InsertCommand = CommandDungChung : .InsertCommand.Connection = _Cnn
                .InsertCommand.CommandTimeout = 0 : .InsertCommand.CommandType = CommandType.StoredProcedure

                .InsertCommand.Parameters.Clear() : .InsertCommand.CommandText = "PI_spPurchasingItemDetailTmp_Save"

                'Add parameter
                'Phần Master
                '"RowID", "SOMRowID", "PBMRowID", "POMRowID", "PODRowID", "PIMReturnID", "PIDReturnID",
                .InsertCommand.Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .InsertCommand.Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .InsertCommand.Parameters.Add("@PBMRowID", SqlDbType.VarChar, 50, "PBMRowID")
                .InsertCommand.Parameters.Add("@POMRowID", SqlDbType.VarChar, 50, "POMRowID")
                .InsertCommand.Parameters.Add("@PODRowID", SqlDbType.VarChar, 50, "PODRowID")
                .InsertCommand.Parameters.Add("@PIMReturnID", SqlDbType.VarChar, 50, "PIMReturnID")
                .InsertCommand.Parameters.Add("@PIDReturnID", SqlDbType.VarChar, 50, "PIDReturnID")

                '1-"StoreID", "LocationID", "ItemID", "ColorID", "ItemSize", "Factor", "InvQty", "VolQty", "PkgQty"
                .InsertCommand.Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .InsertCommand.Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .InsertCommand.Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .InsertCommand.Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .InsertCommand.Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                .InsertCommand.Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .InsertCommand.Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .InsertCommand.Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .InsertCommand.Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")

                '2-"InvCost", "VolCost", "OrglAmtBefDisc", 
                .InsertCommand.Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .InsertCommand.Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .InsertCommand.Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")

                '3-"BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc", "ExcisePercent", 
                .InsertCommand.Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")
                .InsertCommand.Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                .InsertCommand.Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                .InsertCommand.Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")
                .InsertCommand.Parameters.Add("@ExcisePercent", SqlDbType.Decimal, 20, "ExcisePercent")

                '4-"ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt", "VATID",
                .InsertCommand.Parameters.Add("@ExciseOrglAmt", SqlDbType.Decimal, 20, "ExciseOrglAmt")
                .InsertCommand.Parameters.Add("@ExciseBaseAmt", SqlDbType.Decimal, 20, "ExciseBaseAmt")
                .InsertCommand.Parameters.Add("@ImpTaxPercent", SqlDbType.Decimal, 20, "ImpTaxPercent")
                .InsertCommand.Parameters.Add("@ImpTaxOrglAmt", SqlDbType.Decimal, 20, "ImpTaxOrglAmt")
                .InsertCommand.Parameters.Add("@ImpTaxBaseAmt", SqlDbType.Decimal, 20, "ImpTaxBaseAmt")
                .InsertCommand.Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")

                '5-"OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "Remarks"
                .InsertCommand.Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                .InsertCommand.Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .InsertCommand.Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                .InsertCommand.Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")

                ', "Remarks"
                .InsertCommand.Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                .InsertCommand.Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                .InsertCommand.Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' A fixed value shared by every row, unlike the column-mapped parameters above.
                .InsertCommand.Parameters.AddWithValue("@SessionID", RowID)

                'Update Command

                .UpdateCommand = .InsertCommand

                ' GetChanges returns a copy, and the adapter updates that copy, so _dtD keeps its
                ' Added states and a later call resends all rows. Deleted rows are excluded and
                ' never reach the temporary table.
                dtChanged = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If dtChanged IsNot Nothing Then .Update(dtChanged)

            End With

            SaveDetail = True


        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Only the connection is closed here; a failure leaves SaveDetail at its default
            ' False.
            _Cnn.Close()
        End Try

    End Function

End Class
