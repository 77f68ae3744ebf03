' Validates and saves a selling order with its detail grid, and prints the selected orders; it
' also drives the action bar's Edit, Save, Undo, Print and status-change events. Saving runs in
' order: SaveColor, then the header checks in BefDetail, then BefSave (which also runs the grid
' checks in RequiredCell and a stamp comparison), then SaveDetail and AutoID, then a
' duplicate-number check, and finally Save, which calls one stored procedure inside a transaction.
' The action bar's Status is shared throughout: 1 enables Edit, 2 is logged as "Add", and 3 is set
' on Edit. Printing writes the chosen order IDs under the RowID session, prints them through
' MenuCZ, then deletes the list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Linq
Imports Cyvotor.Libs
Imports Cyvotor.Bufs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports Cyvotor.Dock
Partial Public Class SI_frmSellingOrderCZ
    Inherits JS_Form

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' The tab switch and LockEntry run before the EditEnable test, so they still happen when
        ' editing is refused.
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Return
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        ' IIf evaluates both branches; the approval value is kept only when the transaction type
        ' uses approval, and is otherwise reset to 2.
        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)
        ' If the document date falls in a locked period, the form stays in edit mode (Status 3),
        ' but the date keeps focus and the rest of the setup is skipped.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Return
        End If
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        Dim b As Boolean
        ' VB's Or does not short-circuit, so every JS_fErrorPro call runs, even after one has
        ' already returned True.
        b = JS_fErrorPro(nudOrglRate, Status, "") Or _
             JS_fErrorPro(cmbOrglID, Status, "") Or _
             JS_fErrorPro(txtMemoVN, Status, "") Or _
             JS_fErrorPro(cmbCusObjectID, Status, "") Or _
             JS_fErrorPro(cmbInvObjectID, Status, "") Or _
             JS_fErrorPro(cmbProfileID, Status, "") Or _
             JS_fErrorPro(cmbBranchID, Status, "")
        If b = True Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If ControlRequire() = False Then Return False

        ' A non-empty lblSOID makes this order a child of another order, so it may not also be
        ' flagged as a parent.
        If Not lblSOID.Text.Equals("") Then
            If chkIsParentSO.Checked Then
                AP_Err.SetError(chkIsParentSO, "Đơn hàng này là Đơn hàng con, không được Tick ô này.")
                Return False
            End If
        End If

        If chkIsParentSO.Checked AndAlso Not nudiSOType.Value = 2 Then
            AP_Err.SetError(chkIsParentSO, "Chỉ có Đơn hàng SX tồn kho mới được tick Đơn hàng Tổng.")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' _IsCalculating is cleared first, so recalculations triggered by RequiredCell are not
    ''' suppressed.
    ''' </summary>
    Private Function BefSave() As Boolean
        _IsCalculating = False
        If BefDetail() = False Then Return False

        ' AcceptChanges commits the pending row states of the detail table before the row checks
        ' below read the grid.
        _dtD.AcceptChanges()

        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        If RequiredCell() = False Then Return False

        If JS_fCheckStoreAllow(dgvDetail, "StoreID") = False Then Return False

        ' In edit mode, the stamp read now is compared with the one held in lblStampID. Any
        ' difference means the record changed after it was loaded, so the save is refused and the
        ' user must restore and edit again.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim sOutput As String = _Stamp.StampGet()
            If (String.Compare(sOutput, lblStampID.Text) <> 0) Then
                JS_sErrShow("Đơn hàng này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbNewLine & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbNewLine & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Returns False if any row fails, but it keeps scanning every row, so all bad cells are marked
    ''' in one pass. It also corrects row quantities and amounts as it goes.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            ' Clears error marks from the previous run, so only the current faults remain.
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                ' A trailing row with no ItemID is skipped and not flagged. An empty ItemID on any
                ' other row is an error.
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") AndAlso i = .RowCount - 1 Then Continue For
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False
                If JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False
                If .Item("Factor", i).Value <= 0 Then .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False
                ' A factor of 1 is rejected when the row's two units differ, and the hidden Factor
                ' column is shown so the mark is visible.
                If .Item("Factor", i).Value = 1 AndAlso IsSameUM(i) = False Then .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập." : .Columns("Factor").Visible = True : RequiredCell = False

                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If .Item("Length", i).Value <= 0 Then .Item("Length", i).ErrorText = "Ô này bắt buộc nhập." : .Columns("Length").Visible = True : RequiredCell = False
                    If .Item("Width", i).Value <= 0 Then .Item("Width", i).ErrorText = "Ô này bắt buộc nhập." : .Columns("Width").Visible = True : RequiredCell = False
                    ' For color rows, Length must be at least Width. For example, Length 2 and
                    ' Width 3 mark both cells.
                    If .Item("Length", i).Value < .Item("Width", i).Value Then
                        .Item("Length", i).ErrorText = "Dài phải LỚN HƠN (>=) Rộng."
                        .Item("Width", i).ErrorText = "Rộng phải NHỎ HƠN (<=) Dài."
                        .Columns("Length").Visible = True
                        .Columns("Width").Visible = True
                        RequiredCell = False
                    End If
                    If JS_fIsNull(.Item("ColorID", i).Value, "").Equals("") Then .Item("ColorID", i).ErrorText = "Ô này bắt buộc nhập." : .Columns("ColorID").Visible = True : RequiredCell = False
                End If
                If JS_fIsNull(.Item("VATID", i).Value, "").Equals("") Then .Item("VATID", i).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False

                ' The delivery window must not run backwards. Date1 on the 10th and Date2 on the
                ' 8th gives -2 days, which is an error.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", i).Value), CDate(.Item("Date2", i).Value)) < 0 Then .Item("Date1", i).ErrorText = "Từ ngày phải <= đến ngày." : RequiredCell = False
                ' The first delivery date may not come before the document date. The same message
                ' is also put on the date control.
                If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(.Item("Date1", i).Value)) < 0 Then .Item("Date1", i).ErrorText = "Lịch giao hàng phải sau ngày đặt hàng" : AP_Err.SetError(cldDocumentDate, .Item("Date1", i).ErrorText) : RequiredCell = False

                If .Item("VolQty", i).Value = 0 AndAlso Not .Item("InvQty", i).Value = 0 Then .Item("VolQty", i).ErrorText = "Ô này bắt buộc nhập, Nếu không có, hãy xóa dòng này đi." : .Columns("VolQty").Visible = True : RequiredCell = False
                ' When both units match, InvQty must equal VolQty, so QtyCalc re-derives it.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUM(i) = True Then QtyCalc("InvQty", i)
                ' InvQty is recalculated unless the row has a fixed factor and InvQty × Factor
                ' differs from VolQty by more than 1.
                If Not (CBool(.Item("IsFixedFactor", i).Value) AndAlso CBool(JS_fABS(.Item("InvQty", i).Value * .Item("Factor", i).Value - .Item("VolQty", i).Value) > 1)) Then QtyCalc("InvQty", i)


                If Not .Item("InvQty", i).Value = 0 Then
                    ' The amount is recomputed only when it is off by 10 or more. For example,
                    ' InvQty 10 × InvUnit 5.5 = 55: against an OrglAmtBefDisc of 50 the gap is 5,
                    ' so nothing changes; against 40 the gap is 15, so AmtCalc runs.
                    If JS_fABS(.Item("InvQty", i).Value * .Item("InvUnit", i).Value - .Item("OrglAmtBefDisc", i).Value) >= 10 Then AmtCalc("InvUnit", i)
                End If
            Next
        End With
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh RowID is created for every save attempt and later sent to the procedure as
        ' @SessionID.
        RowID = JS_NewID()
        SaveColor()
        If BefSave() = False Then Return
        If SaveDetail() = False Then Return
        If AutoID() = False Then Return
        ' The duplicate check follows AutoID, so it also covers a number that AutoID generated.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : txtDocumentID.Focus() : Return

        ' The mode is captured before saving, so the audit log records the mode the save started
        ' in: 2 logs "Add", and any other value logs "Edit".
        Dim iTmp As Byte = Status
        If Save() = False Then Return
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog("SO", IIf(iTmp = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        If _Trans.IsMsg Then ButtonStatus("MSG")
    End Sub

    ''' <summary>
    ''' Returns True only after the commit succeeds. Any exception rolls back, shows the message and
    ''' returns False, and the connection and command are released in every case.
    ''' </summary>
    Private Function Save() As Boolean
        Dim bOK As Boolean = False
        Dim oCom As New SqlCommand()
        Dim oCnn As New SqlConnection(AP_Code.CNN())
        Dim oTrans As SqlTransaction = Nothing
        Try
            oCnn.Open()
            oTrans = oCnn.BeginTransaction("A")
            With oCom
                .Connection = oCnn
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = oTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingOrder_Save"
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
                'Thông tin quản lý nội bộ
                .Parameters.AddWithValue("@DevNationID", cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevPONumber", txtDevPONumber.Text)
                .Parameters.AddWithValue("@DevPODate", cldDevPODate.Value)
                .Parameters.AddWithValue("@DevCountDate", cldDevPODate.Value)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevPayment", txtDevPayment.Text)
                .Parameters.AddWithValue("@DevNotify", "")
                .Parameters.AddWithValue("@DevPort1", "")
                .Parameters.AddWithValue("@DevPort2", "")
                .Parameters.AddWithValue("@iSOType", nudiSOType.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                .Parameters.AddWithValue("@IsParentSO", chkIsParentSO.Checked)
                .Parameters.AddWithValue("@IsCZ", 1)

                .Parameters.AddWithValue("@IsBorrow", chkIsBorrow.Checked)
                .Parameters.AddWithValue("@BorrowID", cmbBorrowID.Text)
                .Parameters.AddWithValue("@BorrowAmt", nudBorrowAmt.Value)
                .Parameters.AddWithValue("@BorrowDate", cldBorrowDate.Value)
                .Parameters.AddWithValue("@BorrowDue", cldBorrowDue.Value)
                .Parameters.AddWithValue("@BorrowNotes", txtBorrowNotes.Text)

                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' The form's Status is passed as @iSave, so the procedure receives the add or edit
                ' mode.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            ' EndEdit on the binding source runs only after the commit, so pending form edits are
            ' ended only once the database accepts the save.
            oTrans.Commit() : bds.EndEdit() : bOK = True
        Catch ex As Exception
            ' The rollback has its own Try, so a failed rollback (for example, when the connection
            ' never opened and oTrans is Nothing) does not hide the original error message.
            Try : oTrans.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            oCnn.Close() : oCnn.Dispose() : oCom.Dispose()
        End Try
        Return bOK
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Discards uncommitted changes in the header table, then reloads the detail for the
        ' current order.
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction settings are rebuilt on every status change, so the checks
        ' below use current values.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then
            SuperTabControl1.SelectedTabIndex = 1
            ' When the currency is the base currency, the rate is forced to 1 and locked.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If


        dgvList.Enabled = Me.CloseButton

        dgvDetail.AllowUserToAddRows = False : dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext
        btnDelZero.Enabled = Not Me.CloseButton
        btnPrice.Enabled = Not Me.CloseButton
        btnCFI.Enabled = Not Me.CloseButton

        btnEdit.Enabled = (JS_ActionBar1.EditEnable AndAlso Status = 1)
        ' The ID button depends on mode: in view mode (1) it follows CanEdit, when adding (2) it
        ' is enabled, and otherwise it is disabled.
        btnSave.Enabled = False : btnCB.Enabled = IIf(Status = 1, True, False) : btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        JS_GridBar1.Enabled = IIf(Status > 1, True, False)

        ' A parent-order flag cannot be changed while editing an order whose status is already
        ' above 0.
        If nudiStatus.Value > 0 AndAlso Status = 3 Then chkIsParentSO.Enabled = False
        ' The document number cannot be typed when numbering is automatic, or while editing an
        ' existing order.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False

    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(MenuID)
    End Sub

    ''' <summary>
    ''' On the detail tab, only the open order is printed. Otherwise a row from the list is printed
    ''' only if its DocumentID cell is among the selected cells, so each row is added at most once.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim oLst As New AP_DocumentList
        oLst.SessionID = RowID
        If SuperTabControl1.SelectedTabIndex = 1 Then
            oLst.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then oLst.RowAdd(CStr(.Item("MRowID", .SelectedCells(i).RowIndex).Value))
                Next
            End With
        End If

        ' The ID list is stored under the RowID session, and the print run reads it through the
        ' same SessionID.
        oLst.Save()

        Dim oEmls As New JS_EmailList
        ' The current customer's name and email are passed along so the printed output can be
        ' emailed.
        oEmls.Add(cmbCusObjectID.ColValue("ObjectName"), cmbCusObjectID.ColValue("Email"))

        Dim oRun As New JS_MenuRun
        With oRun
            .ModuleID = "SI"
            .MenuID = _PrintID
            .SessionID = RowID
            .EmailList = oEmls.Emails

            .CanPrt = CanPrt
            .iPri = iPri
        End With

        MenuCZ.JS_PrintCZ(oRun)
        ' The stored ID list is deleted once printing returns.
        oLst.Del()
    End Sub

End Class
