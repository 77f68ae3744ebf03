' Fills the selling-order form from a linked quotation or earlier order, and adds detail rows from
' a barcode lookup, an item-selection session or a spreadsheet import into the shared table _dtD,
' which is bound to dgvDetail and JS_GridBar1. After the detail rows change, the code reruns row
' calculations (QtyCalc, AmtCalc, VATCalc) with _IsCalculating raised and then reapplies LockCell.
' The price button walks every grid row through SellPrice, which always continues into SellDisc.
' The borrow section switches its editors with BorrowLock and saves through one stored procedure
' inside a transaction.
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs

Partial Public Class SI_frmSellingOrder
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Copies header fields of the quotation whose DocumentID matches into the form; when no row
    ''' matches, every control keeps its current value.
    ''' </summary>
    Private Sub SQInfo(ByVal _SQID As String)
        Dim _SQL As String = "SELECT * FROM SI_tblSellingQuotation WHERE (DocumentID=@SQID)"
        Dim _dt As New DataTable
        ' Plain SQL text is passed with False here, while the stored procedure names elsewhere in
        ' this class are passed with True.
        _dt = Data.JS_fReturnDataTable(_SQL, New String() {"@SQID"}, New Object() {_SQID}, False)
        If _dt.Rows.Count > 0 Then
            Dim _r As DataRow = _dt.Rows(0)
            ' Only the first row is read, and the quotation's single ObjectID fills both the
            ' customer combo and the invoice combo.
            cmbCusObjectID.Text = _r("ObjectID") : cmbInvObjectID.Text = _r("ObjectID")
            nudiSOType.Text = Funs.JS_fIsNull(_r("iSQType"), "") : cmbSalesmanID.Text = Funs.JS_fIsNull(_r("SalesmanID"), "")
            cmbPaymentID.Text = Funs.JS_fIsNull(_r("PaymentID"), "")
            cmbDevNationID.Text = Funs.JS_fIsNull(_r("DevNationID"), "")
            txtDevName.Text = Funs.JS_fIsNull(_r("DevName"), "")
            txtDevAddress.Text = Funs.JS_fIsNull(_r("DevAddress"), "")

            txtDevPayment.Text = Funs.JS_fIsNull(_r("DevPayment"), "")
            txtDevReceiver.Text = Funs.JS_fIsNull(_r("DevReceiver"), "") : txtDevShipper.Text = Funs.JS_fIsNull(_r("DevShipper"), "")
            txtMemoVN.Text = _r("MemoVN")
            ' A non-empty lblSQID marks the order as linked, and btnCFI_Click then refuses to open
            ' item selection.
            lblSQID.Text = _SQID
            _r = Nothing
        End If
    End Sub
    ''' <summary>
    ''' On OK, the header is loaded before the details, so LoadSOID's recalculation and LockCell run
    ''' against the customer and settings just copied in.
    ''' </summary>
    Private Sub btnSOID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        Dim _frm As New ALL.JS_frmBarcodeRead
        With _frm
            .TransID = "SO"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SOInfo(.EntryID)
                LoadSOID(.EntryID)
            End If
        End With
    End Sub
    Private Sub LoadSOID(ByVal _SOID As String)
        Dim _dt As New DataTable
        _dt = Data.JS_fReturnDataTable("SI_spSellingOrderDetail_SOID", New String() {"@SOID"}, New Object() {_SOID}, True)

        ' Rows are appended to the existing _dtD rather than replacing it. Columns that _dtD lacks
        ' are dropped, and where primary keys match, the edits already made on the form win.
        _dtD.Merge(_dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD : JS_GridBar1.Data = _dtD
        ' _IsCalculating is raised for each QtyCalc call and then set to False, not restored to
        ' the value it had before.
        For _iRow As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            QtyCalc("InvQty", _iRow)
            _IsCalculating = False
        Next
        Subs.JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
    ''' <summary>
    ''' Works like SQInfo but for an earlier selling order, so it also brings OrglID, OrglRate,
    ''' ProfileID, the English memo, and separate customer and invoice objects.
    ''' </summary>
    Private Sub SOInfo(ByVal _SOID As String)
        Dim _SQL As String = "SELECT * FROM SI_tblSellingOrder WHERE (DocumentID=@SOID)"
        Dim _dt As New DataTable
        _dt = Data.JS_fReturnDataTable(_SQL, New String() {"@SOID"}, New Object() {_SOID}, False)
        If _dt.Rows.Count > 0 Then
            Dim _r As DataRow = _dt.Rows(0)
            cmbOrglID.Text = _r("OrglID") : nudOrglRate.Value = _r("OrglRate") : cmbProfileID.Text = _r("ProfileID")
            cmbCusObjectID.Text = _r("CusObjectID") : cmbInvObjectID.Text = _r("InvObjectID")
            cmbSalesmanID.Text = Funs.JS_fIsNull(_r("SalesmanID"), "") : cmbPaymentID.Text = Funs.JS_fIsNull(_r("PaymentID"), "")
            cmbDevNationID.Text = Funs.JS_fIsNull(_r("DevNationID"), "")
            txtDevName.Text = Funs.JS_fIsNull(_r("DevName"), "") : txtDevAddress.Text = Funs.JS_fIsNull(_r("DevAddress"), "")

            txtDevPayment.Text = Funs.JS_fIsNull(_r("DevPayment"), "")
            txtDevReceiver.Text = Funs.JS_fIsNull(_r("DevReceiver"), "") : txtDevShipper.Text = Funs.JS_fIsNull(_r("DevShipper"), "")
            txtMemoVN.Text = _r("MemoVN") : txtMemoEG.Text = _r("MemoEG")
            ' A non-empty lblSOID also blocks btnCFI_Click.
            lblSOID.Text = _SOID
            _r = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The _FormLoading flag rejects re-entry and stays True while the debt list is open modally.
    ''' The customer combo must pass JS_fErrorPro before anything opens.
    ''' </summary>
    Private Sub btnDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        If _FormLoading Then Exit Sub
        If Funs.JS_fErrorPro(cmbCusObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New ALL.AL_frmDebtBalList
        With _frm
            .TransID = TransID : .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbCusObjectID.Text : .ObjectName = txtInvObjectName.Text
            .DebtAcctID = "%" : .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False : .IsView = True
            .ShowDialog(Me)
        End With
        _FormLoading = False
    End Sub
    Private Sub btnCB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCB.Click
        ' There are two gates, each showing an alert and exiting on failure: the order's OrglID
        ' must equal _AP.BaseID, and the user must hold the "RV" menu permission.
        If Not cmbOrglID.Text.Equals(_AP.BaseID) Then Subs.JS_sShowAlert("Chức năng này chỉ sử dụng khi Đơn hàng là tiền: " & _AP.BaseID, "Thông báo") : Exit Sub
        Dim _Allow As New JS_MenuAllow("RV")
        If Not _Allow.Allow() Then Subs.JS_sShowAlert("Anh/Chị không có quyền thực hiện chức năng này.", "Thông báo") : Exit Sub
        Dim _frm As New SI_frmSellingOrderCB
        With _frm
            .MenuAllow = MenuAllow : .RowID = lblMRowID.Text
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnDelZero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        ' Works on _dtD directly, so the bound grid shows the result without a rebind.
        Subs.JS_sDelZero(_dtD, "InvQty")
    End Sub
    ''' <summary>
    ''' AmtCalc("InvUnit") runs for every row after SellPrice, so amounts are refreshed even when
    ''' both matrices are off or the row came from a quotation.
    ''' </summary>
    Private Sub btnPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrice.Click
        With dgvDetail
            For _iRow As Integer = 0 To .RowCount - 1
                SellPrice(_iRow)
                AmtCalc("InvUnit", _iRow)
            Next
        End With
    End Sub
    ''' <summary>
    ''' A price is looked up only when the price matrix is on and the row has no SQID. Either way
    ''' control jumps to SellDisc, which has its own checks. Example: if IsPriceMatrixSO is False,
    ''' IsDiscMatrixSO is True and SQID is empty, the price stays as it is and the discount is still
    ''' looked up.
    ''' </summary>
    Private Sub SellPrice(ByVal _iRow As Integer)
        If Not _SI.IsPriceMatrixSO Then GoTo SellDisc
        If Not Funs.JS_fIsNull(dgvDetail.Item("SQID", _iRow).Value, "").Equals("") Then GoTo SellDisc

        Dim _SP As New SellPrice
        With _SP
            .OrglID = cmbOrglID.Text : .ObjectID = cmbCusObjectID.Text
            .BranchID = cmbBranchID.Text : .SellDate = cldDocumentDate.Value
        End With
        With dgvDetail
            _SP.ItemID = .Item("ItemID", _iRow).Value : _SP.ColorID = .Item("ColorID", _iRow).Value
            _SP.ItemSize = .Item("ItemSize", _iRow).Value : _SP.InvQty = .Item("InvQty", _iRow).Value
            _SP.Load()
            ' The previous flag is saved and restored, so a caller that already raised
            ' _IsCalculating is not cleared too early.
            Dim _WasCalculating As Boolean = _IsCalculating
            _IsCalculating = True
            ' Volume pricing writes VolUnit and recalculates from it; otherwise the result goes
            ' into InvUnit and is recalculated from there.
            If _SP.IsVolPrice Then
                .Item("VolUnit", _iRow).Value = _SP.VolUnit
                AmtCalc("VolUnit", _iRow)
            Else
                .Item("InvUnit", _iRow).Value = _SP.InvUnit
                AmtCalc("InvUnit", _iRow)
            End If
            _IsCalculating = _WasCalculating
        End With
SellDisc:
        SellDisc(_iRow)
    End Sub
    Private Sub SellDisc(ByVal _iRow As Integer)
        If Not _SI.IsDiscMatrixSO Then Exit Sub
        ' Rows carrying a quotation ID keep their quoted discount.
        If Not Funs.JS_fIsNull(dgvDetail.Item("SQID", _iRow).Value, "").Equals("") Then Exit Sub

        Dim _SD As New SellDisc
        With _SD
            .ObjectID = cmbCusObjectID.Text
            .BranchID = cmbBranchID.Text : .SellDate = cldDocumentDate.Value
        End With
        With dgvDetail
            _SD.ItemID = .Item("ItemID", _iRow).Value : _SD.ColorID = .Item("ColorID", _iRow).Value
            _SD.ItemSize = .Item("ItemSize", _iRow).Value : _SD.InvQty = .Item("InvQty", _iRow).Value
            _SD.Load()
            Dim _WasCalculating As Boolean = _IsCalculating
            _IsCalculating = True
            ' DiscPercent is overwritten with the matrix value, and DiscCalc then recomputes the
            ' amounts that depend on it.
            .Item("DiscPercent", _iRow).Value = _SD.DiscPer
            DiscCalc("DiscPercent", _iRow)
            _IsCalculating = _WasCalculating
        End With
    End Sub
    ''' <summary>
    ''' Adding or removing rows through the grid bar can change which cells need locking, so
    ''' LockCell is reapplied.
    ''' </summary>
    Private Sub JS_GridBar1_AftClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_GridBar1.AftRemoveClick, JS_GridBar1.AftAddClick
        LockCell()
    End Sub
    ''' <summary>
    ''' Saves the borrow fields for the order identified by lblMRowID on its own connection. It
    ''' returns True only after the commit and bds.EndEdit. On any exception it rolls back, shows
    ''' the message and returns False.
    ''' </summary>
    Private Function Borrow() As Boolean
        Dim _OK As Boolean = False
        Dim _Sql As New SqlClient.SqlCommand, _CnSql As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _TransSql As SqlClient.SqlTransaction = Nothing

        Try
            _CnSql.Open()
            _TransSql = _CnSql.BeginTransaction("A")
            With _Sql
                ' A CommandTimeout of 0 lets the procedure run without an ADO.NET time limit.
                .Connection = _CnSql : .CommandTimeout = 0 : .Transaction = _TransSql : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "SI_spSellingOrder_Borrow"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@IsBorrow", chkIsBorrow.Checked)
                .Parameters.AddWithValue("@BorrowID", cmbBorrowID.Text)
                .Parameters.AddWithValue("@BorrowAmt", nudBorrowAmt.Value)
                .Parameters.AddWithValue("@BorrowDate", cldBorrowDate.Value)
                .Parameters.AddWithValue("@BorrowDue", cldBorrowDue.Value)
                .Parameters.AddWithValue("@BorrowNotes", txtBorrowNotes.Text)
                .ExecuteNonQuery()
            End With : _TransSql.Commit() : bds.EndEdit() : _OK = True
        Catch ex As Exception
            Try
                ' _TransSql is still Nothing if Open or BeginTransaction failed, so this inner Try
                ' absorbs the rollback error and lets the original message show.
                _TransSql.Rollback()
            Catch ex1 As Exception

            End Try : Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure, so the connection and command are always released.
            _CnSql.Close() : _CnSql.Dispose() : _Sql.Dispose()
        End Try

        Return _OK
    End Function
    ''' <summary>
    ''' True enables the borrow editors and Save and disables Edit; False does the reverse.
    ''' </summary>
    Private Sub BorrowLock(ByVal _IsLock As Boolean)
        chkIsBorrow.Enabled = _IsLock
        cmbBorrowID.Enabled = _IsLock : nudBorrowAmt.Enabled = _IsLock
        cldBorrowDate.Enabled = _IsLock : cldBorrowDue.Enabled = _IsLock
        txtBorrowNotes.Enabled = _IsLock

        btnEdit.Enabled = Not _IsLock : btnSave.Enabled = _IsLock
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        BorrowLock(True)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' If the save fails, the editors stay enabled so the user can correct the fields and
        ' retry.
        If Borrow() = True Then BorrowLock(False)
    End Sub
    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        ' Item selection is allowed only for an order linked to neither a quotation nor an earlier
        ' order.
        If Not lblSQID.Text.Equals("") Then Exit Sub
        If Not lblSOID.Text.Equals("") Then Exit Sub
        Dim _frm As New ALL.AL_frmItemSelected
        With _frm
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then CFILoad(.RowID)
        End With
    End Sub
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim _dt As New DataTable
        _dt = Data.JS_fReturnDataTable("SI_spSellingOrderDetail_CFI", New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' An empty or missing result leaves _dtD and the grid untouched.
        If _dt Is Nothing OrElse _dt.Rows.Count <= 0 Then Exit Sub
        ' Unlike LoadSOID, incoming values replace the form's edits on matching keys, and new
        ' columns are added to _dtD.
        _dtD.Merge(_dt, False)
        dgvDetail.DataSource = _dtD : dgvDetail.EnterMode = JS_Grid.EnterModeValue.Selected

        Subs.JS_sDelNone(_dtD, "ItemID")
        LockCell()
    End Sub
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using _frm As New Libs.JS_frmImport(MenuID)
        If _frm.ShowDialog(Me) = DialogResult.OK Then
            ' Replaces _dtD outright with the imported rows, discarding any existing detail rows,
            ' and rebinds both the grid and the grid bar.
            _dtD = Data.JS_fReturnDataTable("SI_spSellingOrderDetail_Imp", New String() {"@OutputName"}, New Object() {Libs.Common.JS_OutputName}, True)
            dgvDetail.DataSource = _dtD : JS_GridBar1.Data = _dtD
            For _iRow As Integer = 0 To dgvDetail.RowCount - 1
                _IsCalculating = True
                ' Each imported row gets a VAT calculation and its own LockCell call while
                ' _IsCalculating is raised.
                VATCalc("VATID", _iRow)
                LockCell(_iRow)
                _IsCalculating = False
            Next
        End If
        End Using
    End Sub

    Private Sub btnReCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReCalc.Click
        With dgvDetail
            For _iRow As Integer = 0 To .RowCount - 1
                ' Recomputes quantities from Factor row by row, without raising _IsCalculating.
                QtyCalc("Factor", _iRow)
            Next
        End With
    End Sub
End Class
