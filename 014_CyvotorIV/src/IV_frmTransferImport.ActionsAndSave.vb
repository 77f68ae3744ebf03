' Handles the add, edit, delete, undo and save actions of a stock transfer document form, and
' locks detail-grid cells according to document and row state. The action bar events drive
' everything: Add and Edit put the bound header row into Status 2 or 3 and reload the grid for
' lblMRowID. Save runs a fixed chain of checks before writing the header through one stored
' procedure inside a transaction. The header table _dt, its BindingSource BDS, lblMRowID and the
' form-level Status and RowID are shared by all these handlers.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

Partial Public Class IV_frmTransferImport
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Applies the per-row lock rules to every grid row in turn.
    ''' </summary>
    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Decides which cells of one row can be edited. A non-zero nudiStatus locks all key, store,
    ''' quantity and account columns and tags the row "Locked". Otherwise only ItemID, ColorID and
    ''' ItemSize depend on the row's iLock value. Any locked path also disables Delete and allows
    ''' Edit only for CanEdit and CanRL while Status is 1 or less.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            If nudiStatus.Value > 0 Then
                For i As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(i).Name
                        Case "ItemID", "ColorID", "ItemSize", "StoreID1", "StoreID2", "LocationID1", "LocationID2", _
                             "Factor", "InvQty", "VolQty", "InvAcctID1", "InvAcctID2"
                            .Item(i, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"
                JS_ActionBar1.DelEnable = False
                JS_ActionBar1.EditEnable = (CanEdit AndAlso CanRL) And (Status <= 1)
            Else
                ' iLock = 0 lets the three identity cells follow the row's own ReadOnly flag and
                ' clears the tag.
                If .Item("iLock", _Row).Value = 0 Then
                    .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Rows(_Row).Tag = ""
                Else
                    .Item("ItemID", _Row).ReadOnly = True
                    .Item("ColorID", _Row).ReadOnly = True
                    .Item("ItemSize", _Row).ReadOnly = True
                    ' A negative iLock still locks the three cells but leaves the Tag unchanged;
                    ' only a positive value marks the row "Locked".
                    If .Item("iLock", _Row).Value > 0 Then
                        .Rows(_Row).Tag = "Locked"
                    End If
                    JS_ActionBar1.DelEnable = False
                    JS_ActionBar1.EditEnable = (CanEdit AndAlso CanRL) And (Status <= 1)
                End If
            End If
            ' Factor is editable only when the factor is not fixed and the row's units differ,
            ' because with the same unit the factor is implied.
            .Item("Factor", _Row).ReadOnly = IIf(.Item("IsFixedFactor", _Row).Value OrElse IsSameUM(_Row), True, False)

        End With
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new row is appended to the table, but BDS may be sorted or filtered, so its view
        ' index is looked up before moving the position to it.
        _dt.Rows.Add()
        BDS.Position = Libs.JS_fViewIndex(BDS, _dt.Rows(_dt.Rows.Count - 1))

        ' Status 2 is the add mode; SaveClick later sends it as @iSave and logs "Add" for it.
        JS_ActionBar1.Status = 2

        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        ' nudiApp is 1 when _Trans.IsApp is set and 2 otherwise; EditClick applies the same rule.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsFixedCost.Checked = False
        cmbProfileID.SelectedIndex = -1
        ' A profile is preselected only when exactly one profile is offered.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0


        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' Loads the detail grid for the new MRowID, which has no saved lines yet.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is taken before Del removes the row and moves the binding position,
        ' so the audit entry names the deleted document.
        Dim TemID As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", TemID, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the document through IV_spTransferItem_Del by MRowID. Only on success is the row
    ''' removed from BDS and the table changes accepted, so the deletion is not left pending for a
    ''' later RejectChanges.
    ''' </summary>
    Private Function Del() As Boolean
        Dim output As Boolean = False
        Dim Names() As String = {"@MRowID"}
        Dim Values() As Object = {lblMRowID.Text}
        Dim TempIndex As Integer = BDS.Position
        If JS_fExecuteNonQuery("IV_spTransferItem_Del", Names, Values, True) = True Then
            output = True
            BDS.RemoveAt(TempIndex)
            _dt.AcceptChanges()
            ' Repositions after removal. With 3 rows, deleting index 2 leaves Count 2, so the
            ' position moves to 1. Deleting index 1 keeps position 1, which now holds the next
            ' row. Deleting index 0 sets nothing.
            If TempIndex = BDS.Count Then BDS.Position = TempIndex - 1 Else If TempIndex > 0 Then BDS.Position = TempIndex
        End If
        Return output
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        ' Stops if the Edit action is disabled once LockEntry has run, which leaves the form out
        ' of edit mode.
        If JS_ActionBar1.EditEnable = False Then Exit Sub

        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

        ' When AP_DateLocked.Check returns true, the date stays editable and gets focus; otherwise
        ' the date is disabled and focus goes to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Validates the header before detail work and shows the first header tab on failure.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()

        Dim flagError As Boolean = False
        ' The checks are chained with Or rather than OrElse, so every control is checked and
        ' marked even after an earlier one fails.
        flagError = flagError Or JS_fErrorPro(cmbITBranchID, Status, "")
        flagError = flagError Or JS_fErrorPro(txtMemoVN, Status, "")
        flagError = flagError Or JS_fErrorPro(cmbObjectID, Status, "")
        flagError = flagError Or JS_fErrorPro(cmbProfileID, Status, "")
        flagError = flagError Or JS_fErrorPro(cmbBranchID, Status, "")
        If flagError Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        ' A transfer between the same branch is flagged on the issuing branch field. It only
        ' blocks saving when _IV.IsAllowTE is false; otherwise the error icon stays but validation
        ' continues.
        If cmbBranchID.Text.Equals(cmbITBranchID.Text) Then
            AP_Err.SetError(cmbITBranchID, "Chi nhánh xuất hàng TRÙNG chi nhánh nhận.")
            cmbITBranchID.Focus()
            SuperTabControl2.SelectedTabIndex = 0
            If Not _IV.IsAllowTE Then Return False
        End If

        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        If ControlRequire() = False Then Return False

        Return True
    End Function
    ''' <summary>
    ''' Save-time validation runs in order: header, a non-empty grid, required cells, store
    ''' permission for both store columns, and in edit mode a concurrency stamp check.
    ''' </summary>
    Private Function BefSave() As Boolean
        If BefDetail() = False Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        If RequiredCell() = False Then Return False

        If JS_fCheckStoreAllow(dgvDetail, "StoreID1") = False Then Return False
        If JS_fCheckStoreAllow(dgvDetail, "StoreID2") = False Then Return False

        'Check lock entry
        If Status = 3 Then
            ' The stamp read now for this MRowID is compared with lblStampID as it was when
            ' editing began. Any difference means another user saved the document meanwhile, and
            ' the save is refused until the user restores the record.
            With _Stamp
                .MRowID = lblMRowID.Text
                Dim ID As String = .StampGet
                If String.Compare(ID, lblStampID.Text) <> 0 Then
                    JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." _
                                & vbCrLf & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." _
                                & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                    Return False
                End If
            End With
        End If
        Return True
    End Function
    ''' <summary>
    ''' Marks every missing or invalid detail cell with an error and reveals its column, so errors
    ''' in hidden columns can be seen. It returns False if any row fails and keeps checking all
    ''' rows.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim output As Boolean = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                'Bo qua vi tri dong cuoi cung
                If Not JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") OrElse i <> _
                   .RowCount - 1 Then
                    If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                        .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                        output = False
                    End If

                    If JS_fIsNull(.Item("StoreID1", i).Value, "").Equals("") Then
                        .Item("StoreID1", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("StoreID1").Visible = True
                        output = False
                    End If

                    If JS_fIsNull(.Item("StoreID2", i).Value, "").Equals("") Then
                        .Item("StoreID2", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("StoreID2").Visible = True
                        output = False
                    End If

                    ' A zero or negative conversion factor is rejected.
                    If .Item("Factor", i).Value <= 0 Then
                        .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("Factor").Visible = True
                        output = False
                    End If

                    ' A factor of exactly 1 is rejected when the row's units differ, since 1 is
                    ' only valid for the same unit.
                    If .Item("Factor", i).Value = 1 AndAlso IsSameUM(i) = False Then
                        .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("Factor").Visible = True
                        output = False
                    End If

                    ' Color and size are required only for items whose IsColor or IsSize flag
                    ' evaluates to 1.
                    If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                        If JS_fIsNull(.Item("ColorID", i).Value, "").Equals("") Then
                            .Item("ColorID", i).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("ColorID").Visible = True
                            output = False
                        End If
                    End If

                    If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                        If .Item("ItemSize", i).Value = 0 Then
                            .Item("ItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                            .Columns("ItemSize").Visible = True
                            output = False
                        End If
                    End If

                    If JS_fIsNull(.Item("InvAcctID1", i).Value, "").Equals("") Then
                        .Item("InvAcctID1", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvAcctID1").Visible = True
                        output = False
                    End If

                    If JS_fIsNull(.Item("InvAcctID2", i).Value, "").Equals("") Then
                        .Item("InvAcctID2", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvAcctID2").Visible = True
                        output = False
                    End If

                    ' Only a zero InvQty is rejected; negative quantities pass this check.
                    If .Item("InvQty", i).Value = 0 Then
                        .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("InvQty").Visible = True
                        output = False
                    End If

                    ' With the same unit, VolQty must equal InvQty. A mismatch is corrected by
                    ' recalculating from InvQty rather than reported as an error.
                    If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUM(i) Then _
                        QtyCalc("InvQty", i)
                End If
            Next
        End With
        Return output
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh RowID is created for each save attempt. The same value reaches IsOverTE,
        ' JS_fCheckLocation and @SessionID, so these steps all see one session.
        RowID = JS_NewID()
        If BefSave() = False Then Exit Sub
        If SaveDetail() = False Then Exit Sub
        ' The steps are ordered: detail is saved before the over-limit and location checks that
        ' use RowID, and the document number is generated before the duplicate check.
        If IsOverTE(RowID) Then Exit Sub
        If JS_fCheckLocation(TransID, RowID) = False Then Exit Sub
        If AutoID() = False Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) = True Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' The mode is captured before saving, so the audit log records "Add" for Status 2 and
        ' "Edit" for any other value.
        Dim _Status As Byte = Status
        If Save() Then
            LockEdit()
            LoadDetail(lblMRowID.Text)
            JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Writes the header through IV_spTransferItem_Save in its own transaction. The bound row edit
    ''' is ended only after Commit, and any error shows its message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim Output As Boolean = False

        Dim Cmd As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim Tran As SqlTransaction = Nothing
        Try
            Cnn.Open()
            Tran = Cnn.BeginTransaction("A")

            With Cmd
                .Connection = Cnn
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spTransferItem_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", _AP.BaseID)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@ITBranchID", cmbITBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                ' The invoice fields and IRSMRowID are always sent empty or 0 from this form.
                .Parameters.AddWithValue("@InvForm", "")
                .Parameters.AddWithValue("@InvSeri", "")
                .Parameters.AddWithValue("@InvNo", "")
                .Parameters.AddWithValue("@InvValue", 0)
                .Parameters.AddWithValue("@TransporterID", cmbTransporterID.Text)
                .Parameters.AddWithValue("@IRSMRowID", "")
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                .Parameters.AddWithValue("@iData", nudiData.Value)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked)
                ' The generated-number text kept in txtDocumentID.Tag is sent, with an empty
                ' string when the Tag is Nothing.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' The current mode (2 add, 3 edit) tells the procedure whether to insert or
                ' update.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With

            Tran.Commit()
            BDS.EndEdit()
            Output = True
        Catch ex As Exception
            Try
                ' If Open or BeginTransaction failed, Tran is still Nothing. Any exception from
                ' Rollback is swallowed so the original error message is the one shown.
                Tran.Rollback()
            Catch ex1 As Exception

            End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            Cmd.Dispose()
        End Try

        Return Output
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reverts all unsaved table changes, including a row added by AddClick, then reloads the
        ' detail grid for the restored current document.
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
End Class
