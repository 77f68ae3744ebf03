' Runs the purchase order's action-bar commands (delete, edit, save, undo, status change and
' print) against the list binding source `bds`, its table `_dt`, the detail grid and the current
' master row id held in `lblMRowID`. A save goes through a fixed chain: SaveClick makes a new
' `RowID`, then runs BefSave (BefDetail, RequiredCell, store check and stamp check),
' BalAlertCheck, SaveDetail, AutoID and the duplicate-number check. Only then does Save call the
' header stored procedure, passing the same `RowID` as `@SessionID`. Status 2 is logged as an add
' and 3 as an edit, which EditClick sets. Print stores the chosen row ids under `RowID` as a
' session before running the print menu.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL.Subs
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.CZ.MenuCZ

Partial Public Class PI_frmPurchasingOrder
    Inherits JS_Form

#Region " Variable Defines "

#End Region

#Region " Actionbar Process "
   
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number is read before Del runs, so the audit log gets the deleted document's number
        ' and not whatever the form shows after the list position moves.
        Dim str As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", str, 0D)
            LockEdit()
        End If
    End Sub
    ''' <summary>
    ''' Deletes through the stored procedure and then mirrors it locally. AcceptChanges commits the
    ''' removal in `_dt`, so a later UndoClick, which calls RejectChanges, cannot bring the deleted
    ''' row back.
    ''' </summary>
    Private Function Del() As Boolean
        Dim Success As Boolean = False
        Dim I As Integer

        Dim SQLStoreProcedure As String = "PI_spPurchasingOrder_Del"
        Dim SQLParams(0) As SqlClient.SqlParameter
        SQLParams(0) = New SqlClient.SqlParameter
        SQLParams(0).ParameterName = "@MRowID"
        SQLParams(0).Value = lblMRowID.Text

        ' The position is saved first because RemoveAt shifts it.
        I = bds.Position
        If JS_fExecuteNonQuery(SQLStoreProcedure, SQLParams, True) = True Then
            Success = True
            bds.RemoveAt(I)
            _dt.AcceptChanges()
            If I = bds.Count Then
                bds.Position = I - 1
            ElseIf I > 0 Then
                bds.Position = I
            End If
        End If
        Return Success
    End Function

    ''' <summary>
    ''' Edit is aborted when LockEntry leaves EditEnable off. Otherwise it sets status 3 and reloads
    ''' the detail.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.tabList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        ' When the transaction type has no approval step (`IsApp` false), the approval value is
        ' forced to 2.
        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)
        ' If the document date falls in a locked period, the date control is left enabled and
        ' focused so it can be changed. Otherwise the date is frozen for the edit.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Exit Sub
        End If
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub
    ''' <summary>
    ''' Validates the header before the detail is handled.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' `Or` rather than `OrElse` makes every JS_fErrorPro call run, so all faulty controls get
        ' marked at once instead of only the first.
        If JS_fErrorPro(Me.nudOrglRate, Status, "") Or JS_fErrorPro(Me.cmbOrglID, Status, "") Or _
        JS_fErrorPro(Me.txtMemoVN, Status, "") Or JS_fErrorPro(Me.cmbVenObjectID, Status, "") Or _
        JS_fErrorPro(Me.cmbInvObjectID, Status, "") Or JS_fErrorPro(Me.cmbProfileID, Status, "") Or _
        JS_fErrorPro(Me.cmbBranchID, Status, "") Then
            tabDoc.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(Me.cldDocumentDate, TransID) Then
            tabDoc.SelectedTabIndex = 0
            Return False
        End If
        If Not ControlRequire() Then Return False

        ' A non-empty `lblPOID` marks this order as a child order, and a child may not also be
        ' flagged as a parent.
        If Not lblPOID.Text.Equals("") AndAlso chkIsParentPO.Checked Then
            AP_Err.SetError(chkIsParentPO, "Đơn đặt hàng này là Đơn đặt hàng con, không được Tick ô này.")
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Exit Function returns the Boolean default False, so a failed BefDetail blocks the save.
    ''' </summary>
    Private Function BefSave() As Boolean
        _IsCalculating = False
        If Not BefDetail() Then Exit Function
        ' Pending detail edits are accepted before the grid checks below run.
        _dtD.AcceptChanges()

        If Me.dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        If Not RequiredCell() Then Return False
        If Not JS_fCheckStoreAllow(Me.dgvDetail, "StoreID") Then Return False
        ' In edit mode, the stamp currently stored for the record is compared with the one loaded
        ' with the form. Any difference means another user saved in between, and the save is
        ' refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim u_StampID As String = _Stamp.StampGet
            If String.Compare(u_StampID, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." _
                            + ControlChars.CrLf + "Để bảo toàn dữ liệu, hệ thống không thể lưu được." _
                            + ControlChars.CrLf + "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Checks every detail row and keeps going after a failure, so all bad cells get error text in
    ''' one pass. It also recalculates quantities and amounts that drifted out of step.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim Success As Boolean = True
        Dim frm As JS_GridX = Me.dgvDetail
        frm.ErrorClear()
        ' Only the last row may have an empty ItemID; it is treated as the blank entry row and
        ' skipped.
        For iRow As Integer = 0 To frm.RowCount - 1
            'kiem tra dòng trống cuối cùng
            If JS_fIsNull(frm.Item("ItemID", iRow).Value, "").Equals("") AndAlso iRow = frm.RowCount - 1 Then
                Continue For
            End If

            'Chek những cột bắt buộc nhập
            If JS_fIsNull(frm.Item("ItemID", iRow).Value, "").Equals("") Then frm.Item("ItemID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            If JS_fIsNull(frm.Item("StoreID", iRow).Value, "").Equals("") Then frm.Item("StoreID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            If frm.Item("Factor", iRow).Value <= 0 Then frm.Item("Factor", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            ' A factor of 1 is rejected when the two units differ, and the Factor column is shown
            ' so the user can fix it.
            If frm.Item("Factor", iRow).Value = 1 AndAlso IsSameUM(iRow) = False Then frm.Item("Factor", iRow).ErrorText = "Ô này bắt buộc nhập." : frm.Columns("Factor").Visible = True : Success = False
            If JS_fC01(frm.Item("IsColor", iRow).Value) = 1 Then
                If JS_fIsNull(frm.Item("ColorID", iRow).Value, "").Equals("") Then frm.Item("ColorID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            End If
            If JS_fC01(frm.Item("IsSize", iRow).Value) = 1 Then
                If frm.Item("ItemSize", iRow).Value = 0 Then frm.Item("ItemSize", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            End If
            If JS_fIsNull(frm.Item("VATID", iRow).Value, "").Equals("") Then frm.Item("VATID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
            ' For example, Date1 on the 10th and Date2 on the 8th gives DateDiff -2, so the row is
            ' flagged.
            If DateDiff(DateInterval.Day, CDate(frm.Item("Date1", iRow).Value), CDate(frm.Item("Date2", iRow).Value)) < 0 Then frm.Item("Date1", iRow).ErrorText = "Từ ngày phải <= đến ngày." : Success = False
            ' A receiving date before the order date marks both the cell and the header date.
            If DateDiff(DateInterval.Day, cldDocumentDate.Value, CDate(frm.Item("Date1", iRow).Value)) < 0 Then frm.Item("Date1", iRow).ErrorText = "Lịch nhận hàng phải sau ngày đặt hàng" : AP_Err.SetError(cldDocumentDate, frm.Item("Date1", iRow).ErrorText) : Success = False
            If frm.Item("VolQty", iRow).Value = 0 AndAlso frm.Item("InvQty", iRow).Value <> 0 Then frm.Item("VolQty", iRow).ErrorText = "Ô này bắt buộc nhập, Nếu không có, hãy xóa dòng này đi." : frm.Columns("VolQty").Visible = True : Success = False
            ' With the same unit of measure, VolQty must equal InvQty, so QtyCalc rebuilds the
            ' quantities from InvQty.
            If frm.Item("InvQty", iRow).Value <> frm.Item("VolQty", iRow).Value AndAlso IsSameUM(iRow) Then QtyCalc("InvQty", iRow)
            ' For a fixed factor, InvQty 10 × Factor 12 = 120 against VolQty 118 differs by 2,
            ' which is more than 1, so QtyCalc runs. A gap of 1 or less is kept.
            If CBool(frm.Item("IsFixedFactor", iRow).Value) AndAlso JS_fABS(frm.Item("InvQty", iRow).Value * frm.Item("Factor", iRow).Value - frm.Item("VolQty", iRow).Value) > 1 Then QtyCalc("InvQty", iRow)
            ' Amounts may differ by under 10. With InvQty 3 and InvCost 1000, an OrglAmtBefDisc of
            ' 2995 is kept (gap 5), but 2980 (gap 20) triggers AmtCalc.
            If frm.Item("InvQty", iRow).Value <> 0 AndAlso JS_fABS(frm.Item("InvQty", iRow).Value * frm.Item("InvCost", iRow).Value - frm.Item("OrglAmtBefDisc", iRow).Value) >= 10 Then AmtCalc("InvCost", iRow)
        Next
        Return Success
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh id is made for each attempt, and SaveDetail and Save both receive it, which ties
        ' the detail and header steps together.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not BalAlertCheck() Then Exit Sub
        If Not SaveDetail(RowID) Then Exit Sub
        ' AutoID runs before the duplicate check, so a generated number is checked too.
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' The status is captured before Save, LoadDetail and LockEdit run, so the audit log
        ' records Add or Edit correctly.
        Dim LastStatus As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(LastStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
            If _Trans.IsMsg Then ButtonStatus("MSG")
            AutoEmail()
        End If
    End Sub

    ''' <summary>
    ''' Saves the header in its own connection and transaction with a single stored-procedure call.
    ''' Any exception rolls back, shows the message and returns False. A failing rollback is ignored
    ''' so the original error is still shown.
    ''' </summary>
    Private Function Save() As Boolean
        Dim Success As Boolean = False
        Dim SQLCommand As New SqlClient.SqlCommand
        Dim Sqlconn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim SQLTransaction As SqlClient.SqlTransaction = Nothing
        Try
            Sqlconn.Open()
            SQLTransaction = Sqlconn.BeginTransaction("A")
            With SQLCommand
                .Connection = Sqlconn
                ' A timeout of 0 makes ADO.NET wait without limit.
                .CommandTimeout = 0
                .Transaction = SQLTransaction
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PI_spPurchasingOrder_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@VenObjectID", cmbVenObjectID.Text)
                .Parameters.AddWithValue("@InvObjectID", cmbInvObjectID.Text)
                .Parameters.AddWithValue("@BuymanID", cmbBuymanID.Text)
                .Parameters.AddWithValue("@PaymentID", cmbPaymentID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@iPOType", Me.nudiPOType.Value)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@DevSONumber", txtDevSONumber.Text)
                .Parameters.AddWithValue("@DevSODate", Me.cldDevSODate.Value)
                .Parameters.AddWithValue("@DevNationID", Me.cmbDevNationID.Text)
                .Parameters.AddWithValue("@DevName", Me.txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", Me.txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", Me.txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", Me.txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevPayment", Me.txtDevPayment.Text)
                .Parameters.AddWithValue("@IsParentPO", chkIsParentPO.Checked)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' Status is passed as is, so 2 for an add and 3 for an edit.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
               
                .ExecuteNonQuery()
            End With

            SQLTransaction.Commit()
            ' EndEdit runs only after the commit, so a failed save leaves the bound row still in
            ' edit.
            bds.EndEdit()
            Success = True
        Catch ex As Exception
            Try
                SQLTransaction.Rollback()
            Catch ex1 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Sqlconn.Close()
            Sqlconn.Dispose()
            SQLCommand.Dispose()
        End Try
        Return Success
    End Function
   
    ''' <summary>
    ''' Drops uncommitted master changes, locks the form and reloads the detail for the current row
    ''' id.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction settings are rebuilt on each status change, so the checks
        ' below use fresh values.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status

        If Status > 1 Then
            Me.tabList.SelectedTabIndex = 1
            ' When the document currency equals the base currency, the rate is fixed at 1 and
            ' locked.
            If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If

        dgvList.Enabled = Me.CloseButton

        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_GridX.EnterModeValue.None

        ' Excel import is only available while adding.
        btnExcel.Enabled = Me.CloseButton = False AndAlso Status = 2

        btnPQ.Enabled = Not Me.CloseButton
        btnPR.Enabled = Not Me.CloseButton
        btnPRID.Enabled = Not Me.CloseButton
        btnSMP.Enabled = Not Me.CloseButton
        btnPBID.Enabled = Not Me.CloseButton
        btnSOID.Enabled = Not Me.CloseButton
        btnPOID.Enabled = Not Me.CloseButton
        btnCFI.Enabled = Not Me.CloseButton
        btnDelZero.Enabled = Not Me.CloseButton
        btnPrice.Enabled = Not Me.CloseButton
        btnText.Enabled = IIf(Status = 1, CanEdit, False)
        btnCB.Enabled = IIf(Status = 1, True, False)

        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        JS_GridBar1.Enabled = IIf(Status > 1, True, False)

        ' Once nudiStatus is above zero, the parent flag can no longer be changed in edit mode.
        If nudiStatus.Value > 0 AndAlso Status = 3 Then chkIsParentPO.Enabled = False

        ' These lines only disable the document number and never re-enable it here.
        If _Trans.IsAuto = True Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' Builds a session list of master row ids. From the detail tab it uses the current row; from
    ''' the list tab it uses each row with a selected cell in the DocumentID column.
    ''' </summary>
    Private Sub Print(Optional ByVal _PrintID As String = "")
        Dim SessionID As String = RowID
        Dim DocumentList As New AP_DocumentList
        DocumentList.SessionID = SessionID
        If tabList.SelectedTabIndex = 1 Then
            DocumentList.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                ' Selected cells in other columns are ignored, so a selection without any
                ' DocumentID cell adds no rows.
                For RowIndex As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If dgvList.Columns(dgvList.SelectedCells(RowIndex).ColumnIndex).Name.Equals("DocumentID") Then
                        DocumentList.RowAdd(dgvList.Item("MRowID", dgvList.SelectedCells(RowIndex).RowIndex).Value)
                    End If
                Next
            End With
        End If
        DocumentList.Save()

        ' For "Email" the saved list is kept and left for the caller. Otherwise the list is
        ' deleted after printing.
        If _PrintID.Equals("Email") Then
            Exit Sub
        Else
            ' The print run receives the vendor's name and email as its mailing list.
            Dim _Mail As New JS_EmailList(cmbVenObjectID.ColValue("ObjectName"), cmbVenObjectID.ColValue("Email"))
            Dim Menu As New JS_MenuRun
            With Menu
                .MenuID = _PrintID
                .EmailList = _Mail.Emails
                .SessionID = SessionID
                .CanPrt = CanPrt
                .iPri = iPri
            End With
            JS_PrintCZ(Menu)
            DocumentList.Del()
        End If
    End Sub
#End Region


End Class
