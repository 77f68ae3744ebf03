' Handles the receipt voucher form's add, copy, print, delete and edit actions, and checks the
' voucher before it is saved. Action-bar handlers move the binding position over _masterTable and
' set JS_ActionBar1.Status: 2 when adding or copying, 3 when editing. BefSave is the save gate. It
' commits pending grid edits, runs BefDetail for the header, then RequiredCell and RequiredInv for
' the detail rows, and then compares detail totals with the header amounts. On edits it also
' checks the stamp. Each check that fails selects the tab that holds the failing field.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Controls

Imports Cyvotor.ALL
Imports Cyvotor.CZ


Partial Public Class CB_frmReceiptVoucher
  Inherits JS_Form

#Region "2. Variables"


#Region "2.2 Subs"

  ''' <summary>
  ''' Makes the account, object, debt and VAT cells of a detail row editable only while its
  ''' DPRDRowID is empty, such as a new row or one cleared by Copy. It tags RefID with "T" for
  ''' stored rows and "" for the others.
  ''' </summary>
  Private Sub LockCell(ByVal _Row As Integer)

    With dgvDetail
      If JS_fIsNull(.Item("DPRDRowID", _Row).Value, "").Equals("") Then
        .Item("OffAcctID1", _Row).ReadOnly = False
        .Item("ObjectID", _Row).ReadOnly = False
        .Item("DebtID", _Row).ReadOnly = False
        .Item("VATID", _Row).ReadOnly = False

        .Item("RefID", _Row).Tag = ""
      Else
        .Item("OffAcctID1", _Row).ReadOnly = True
        .Item("ObjectID", _Row).ReadOnly = True
        .Item("DebtID", _Row).ReadOnly = True
        .Item("VATID", _Row).ReadOnly = True

        .Item("RefID", _Row).Tag = "T"
      End If
    End With
  End Sub

#End Region

#End Region

#Region "4. Tab1 - ActionBar"

  Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick

    SuperTabControl1.SelectedTabIndex = 1
    ' Adds a blank master row and finds its index in the binding view, rather than assuming it is
    ' the last position. Bound controls then show the new row before the defaults below are
    ' written into them.
    _masterTable.Rows.Add()
    Bindings.Position = Libs.JS_fViewIndex(Bindings, _masterTable.Rows(_masterTable.Rows.Count - 1))
    JS_ActionBar1.Status = 2

    lblMRowID.Text = JS_NewID()


    cldDocumentDate.Value = Today
    cmbBranchID.Text = JS_BranchID

    nudiStatus.Value = 0
    ' Sets 1 when _Trans.IsApp is true, otherwise 2. The edit handler sets the same value again.
    nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
    nudiData.Value = 1
    nudOrglAmt.Value = 0
    nudBaseAmt.Value = 0
    chkIsLocked.Checked = False

    ' A profile is chosen automatically only when exactly one exists. The first cash account is
    ' chosen whenever any exists.
    If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
    If cmbCashAcctID.ItemCount > 0 Then cmbCashAcctID.SelectedIndex = 0

    If txtDocumentID.Enabled Then
      txtDocumentID.Focus()
    Else
      cldDocumentDate.Focus()
      cldDocumentDate.SelectAll()
    End If
    ' Loads the detail grid for the freshly generated ID, which gives the new voucher its own
    ' detail set.
    LoadDetail(lblMRowID.Text)
  End Sub

  Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
    ' Sender.Tag selects the sub-action. "Copy" duplicates the current voucher and "GJ" prints it.
    Select Case Sender.Tag
      Case "Copy"
        SuperTabControl1.SelectedTabIndex = 1
        If _masterTable.Rows.Count <= 0 Then Exit Sub
        If CType(Bindings.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

        ' Create dataRow from the old DataRow.
        Dim drOld As DataRow = _masterTable.NewRow()
        ' Copies every column of the current row by index, including its old RowID. A new ID is
        ' put into lblMRowID only after the copy becomes the current row.
        For i As Integer = 0 To _masterTable.Columns.Count - 1
          drOld(i) = CType(Bindings.Current, DataRowView).Row(i)
        Next
        ' Add the row to the table.
        _masterTable.Rows.Add(drOld)

        Bindings.Position = Libs.JS_fViewIndex(Bindings, drOld)


        JS_ActionBar1.Status = 2
        txtDocumentID.Focus()

        lblMRowID.Text = JS_NewID()
        nudiData.Value = 1


        ' The detail rows stay in memory but lose their keys and their link to the master. They
        ' will be saved as new rows under the copy's ID, and LockCell treats them as editable.
        JS_sDataCopy(_detailTable, "RowID") 'Clear _detailTable.RowID

        For i As Integer = 0 To _detailTable.Rows.Count - 1
          _detailTable.Rows(i)("DPRMRowID") = ""
          _detailTable.Rows(i)("DPRDRowID") = ""
        Next i

      Case "GJ"
        Print("GJ")

    End Select
  End Sub

#Region "csBefDel"
  ''' <summary>
  ''' Builds a temporary document list under a fresh session ID, saves it so MenuCZ.JS_PrintCZ can
  ''' read it by that session, and deletes the list after printing.
  ''' </summary>
  Private Sub Print(ByVal _PrintID As String)
    Dim SessionID As String = JS_NewID()
    Dim _AP_DocumentList As New AP_DocumentList
    _AP_DocumentList.SessionID = SessionID

    ' On the detail tab (index 1) only the open voucher is printed. Otherwise each selected cell
    ' in the list's DocumentID column adds that row's MRowID.
    If SuperTabControl1.SelectedTabIndex = 1 Then
      _AP_DocumentList.RowAdd(lblMRowID.Text)
    Else
      With dgvList
        For i As Integer = 0 To .SelectedCells.Count - 1

          'Add Document To List
          If .Columns(.SelectedCells.Item(i).ColumnIndex).Name.Equals("DocumentID") Then
            _AP_DocumentList.RowAdd(.Item("MRowID", .SelectedCells.Item(i).RowIndex).Value)
          End If

        Next i
      End With
    End If
    _AP_DocumentList.Save()

    Dim _JS_MenuRun As New JS_MenuRun
    _JS_MenuRun.MenuID = _PrintID
    _JS_MenuRun.SessionID = SessionID
    _JS_MenuRun.CanPrt = CanPrt
    MenuCZ.JS_PrintCZ(_JS_MenuRun)

    _AP_DocumentList.Del()
  End Sub

  ''' <summary>
  ''' Reads DelEnable after LockEntry has run, and returns early when it is False.
  ''' </summary>
  Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
    LockEntry()
    If JS_ActionBar1.DelEnable = False Then Exit Sub
  End Sub

  Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
    ' The document ID and amount are read before Del, because Del moves the binding position and
    ' the bound controls change with it. The audit log is written only when the delete succeeds.
    Dim OldData As Object = txtDocumentID.Text
    Dim OldAmt As Object = nudBaseAmt.Value
    If Del() Then
      JS_sAuditLog(Me.MenuID, "Delete", OldData, OldAmt)
    End If
  End Sub

  Private Function Del() As Boolean
    Del = False
    Dim _SQL As String = "CB_spPRVoucher_Del"
    Dim _Parameters(0) As SqlClient.SqlParameter
    _Parameters(0) = New SqlClient.SqlParameter
    _Parameters(0).ParameterName = "@MRowID"
    _Parameters(0).Value = lblMRowID.Text


    ' The position is kept before the stored procedure runs so the same grid row can be removed
    ' afterwards.
    Dim _Position As Integer = Bindings.Position
    If JS_fExecuteNonQuery(_SQL, _Parameters, True) Then
      Del = True
      Bindings.RemoveAt(_Position)
      _masterTable.AcceptChanges()
      LockEdit()
      ' Re-selects a neighbouring row. With 5 rows, deleting position 4 leaves Count 4, so the
      ' position becomes 3. Deleting position 2 leaves it at 2.
      If _Position = Bindings.Count Then
        Bindings.Position = _Position - 1
      ElseIf _Position > 0 Then
        Bindings.Position = _Position
      End If
    End If

  End Function

#End Region

#End Region

#Region "4.1 ActionBar - Edit"

  Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
    LockEntry()
    ' Editing stops if LockEntry has left EditEnable False.
    If JS_ActionBar1.EditEnable = False Then Exit Sub


    JS_ActionBar1.Status = 3
    LoadDetail(lblMRowID.Text)

    nudiApp.Value = IIf(_Trans.IsApp, 1, 2)


    ' When AP_DateLocked.Check returns True, focus goes to the date and the method returns before
    ' the date control is disabled. Otherwise the date is frozen and focus moves to the branch.
    If AP_DateLocked.Check(cldDocumentDate.Value) Then
      cldDocumentDate.Focus()
      Exit Sub
    End If

    cldDocumentDate.Enabled = False
    cmbBranchID.Focus()

  End Sub

#End Region

#Region "5. Before, Bind Save/Delete/Edit - Tab1 - SuperTabControl1 'Master - Edit"

#Region "csBefSave : Plus form, Before Save"

  Private Function BefDetail() As Boolean
    AP_Err.Clear()

    ' Uses Or rather than OrElse, so every JS_fErrorPro call runs and every failing header control
    ' is flagged, not just the first one.
    If JS_fErrorPro(nudOrglRate, Status, "") _
    Or JS_fErrorPro(cmbOrglID, Status, "") _
    Or JS_fErrorPro(txtMemoVN, Status, "") _
    Or JS_fErrorPro(cmbCashAcctID, Status, "") _
    Or JS_fErrorPro(cmbProfileID, Status, "") _
    Or JS_fErrorPro(cmbBranchID, Status, "") Then
      SuperTabControl2.SelectedTabIndex = 0
      Return False
    End If

    If Not JS_fDateVerified(cldDocumentDate, TransID) Then
      SuperTabControl2.SelectedTabIndex = 0
      Return False
    End If

    If Not ControlRequire() Then
      Return False
    End If

    Return True
  End Function


#End Region

  Private Function BefSave() As Boolean
    dgvDetail.GridBottom.ErrorClear()
    ' Pending cell edits are committed first so that the checks and sums below see the values just
    ' typed.
    dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
    dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
    If Not BefDetail() Then Return False

    ' Shift is required only when the cash setup enables shifts. It is checked with the fixed
    ' value 2, not the current Status.
    If _cbSetup.IsShift AndAlso JS_fErrorPro(cmbShiftID, 2, "") Then
      SuperTabControl2.SelectedTabIndex = 1
      Return False
    End If

    If dgvDetail.RowCount <= 0 Then
      JS_sErrShow("Anh/Chị phải nhập chi tiết chứng từ.", "Thông báo lỗi ...")
      Return False
    End If

    ' Both detail checks run only after the header passes. RequiredInv returns at the first False
    ' from RequiredCell.
    If Not RequiredCell() Then Return False
    If Not RequiredInv() Then Return False

    dgvDetail.GridBottom.ErrorClear()
    dgvDetail.Summary()
    ' The detail total must match the header exactly. For example, rows of 60 and 40 pass against
    ' a header of 100 but fail against 90. The error appears both on the header field and in the
    ' grid footer.
    If dgvDetail.SummaryGet("BaseAmt", "OffAcctID1") <> nudBaseAmt.Value Then
      AP_Err.SetError(nudBaseAmt, "Tổng số tiền thu tiết hạch toán phải bằng số tiền phiếu thu")
      dgvDetail.GridBottom.Item("BaseAmt", 0).ErrorText = AP_Err.GetError(nudBaseAmt)
      Return False
    End If

    If dgvDetail.SummaryGet("OrglAmt", "OffAcctID1") <> nudOrglAmt.Value Then
      AP_Err.SetError(nudOrglAmt, "Tổng số tiền thu tiết Nguyên tệ phải bằng số tiền phiếu thu")
      dgvDetail.GridBottom.Item("OrglAmt", 0).ErrorText = AP_Err.GetError(nudOrglAmt)
      Return False
    End If

    ' Only on edit: the current stamp is read for this MRowID and compared with the one shown in
    ' lblStampID. If they differ, the record changed after it was loaded and the save is refused.
    If Status = 3 Then
      _Stamp.MRowID = lblMRowID.Text
      Dim RetStamp As String = _Stamp.StampGet
      If RetStamp <> lblStampID.Text Then
        JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." + vbCrLf + _
                    "Để bảo toàn dữ liệu, hệ thống không thể lưu được." + vbCrLf + _
                    "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
        Return False
      End If
    End If


    Return True
  End Function

#End Region

#Region "5.2 Validating - Cell"

#Region "Function : csRequiredCell"

  Private Function RequiredCell() As Boolean
    RequiredCell = True

    With dgvDetail
      .ErrorClear()

      For i As Integer = 0 To .RowCount - 1
        ' A last row with no OffAcctID1 and a zero BaseAmt is treated as the empty entry row and
        ' skipped. The same pattern on any earlier row is still checked.
        If JS_fIsNull(.Item("OffAcctID1", i).Value, "").Equals("") AndAlso .Item("BaseAmt", i).Value = 0 AndAlso i = .RowCount - 1 Then
        Else
          If JS_fIsNull(.Item("OffAcctID1", i).Value, "").Equals("") Then
            .Item("OffAcctID1", i).ErrorText = "Ô này bắt buộc nhập."
            RequiredCell = False
          End If

          If .Item("BaseAmt", i).Value = 0 Then
            .Item("BaseAmt1", i).ErrorText = "Ô này hoặc Ô " & dgvDetail.Columns("BaseAmt2").HeaderText & " bắt buộc nhập."
            .Item("BaseAmt2", i).ErrorText = "Ô này hoặc Ô " & dgvDetail.Columns("BaseAmt1").HeaderText & " bắt buộc nhập."
            RequiredCell = False
          End If

          ' When OrglRate is above 1, OrglAmt1 equal to BaseAmt1 is flagged, since a rate of 2
          ' should make these differ.
          If .Item("OrglRate", i).Value > 1 AndAlso .Item("OrglAmt1", i).Value = .Item("BaseAmt1", i).Value Then
            .Item("OrglAmt1", i).ErrorText = "Nguyên tệ không thể bằng Hạch toán khi tỉ giá <>1."
            RequiredCell = False
          End If


          If .Item("BaseAmt2", i).Value <> 0 Then
            If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Equals("") Then
              .Item("OffAcctID2", i).ErrorText = "Ô này bắt buộc nhập."
              RequiredCell = False
            End If
          End If

          ' VATID is required only when IsInvVAT is on, BaseAmt2 is non-zero, and OffAcctID2
          ' contains "133" or "3331".
          If .Item("BaseAmt2", i).Value <> 0 AndAlso _apSetup.IsInvVAT Then
            If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("133") _
            OrElse JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("3331") Then
              If JS_fIsNull(.Item("VATID", i).Value, "").Equals("") Then
                .Item("VATID", i).ErrorText = "Ô này bắt buộc nhập."
                RequiredCell = False
              End If
            End If
          End If

          ' Per row, BaseAmt must equal BaseAmt1 + BaseAmt2. For example, 100 + 10 needs 110, and
          ' 105 is flagged on BaseAmt.
          If .Item("BaseAmt1", i).Value + .Item("BaseAmt2", i).Value - .Item("BaseAmt", i).Value <> 0 Then
            .Item("BaseAmt", i).ErrorText = "Cột: " & dgvDetail.Columns("BaseAmt").HeaderText & " = " & dgvDetail.Columns("BaseAmt1").HeaderText & " + " & dgvDetail.Columns("BaseAmt2").HeaderText & ""
            RequiredCell = False
          End If

          If Not JS_fIsNull(.Item("VATID", i).Value, "").Equals("") AndAlso _apSetup.IsInvVAT Then
            If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Equals("") Then
              .Item("OffAcctID2", i).ErrorText = "Ô này bắt buộc nhập."
              RequiredCell = False
            End If
          End If

          ' Rows with IsDebt above 0 need both an object and a reference.
          If .Item("IsDebt", i).Value > 0 Then
            If JS_fIsNull(.Item("ObjectID", i).Value, "").Equals("") Then
              .Item("ObjectID", i).ErrorText = "Ô này bắt buộc nhập."
              RequiredCell = False
            End If

            If JS_fIsNull(.Item("RefID", i).Value, "").Equals("") Then
              .Item("RefID", i).ErrorText = "Ô này bắt buộc nhập."
              RequiredCell = False
            End If
          End If

          ' Every row is checked completely rather than stopping at the first failure, so all
          ' errors are shown at once.
          If Not RequiredSub(i) Then RequiredCell = False
        End If

      Next i
    End With

    If RequiredCell = False Then SuperTabControl3.SelectedTabIndex = 0

  End Function

#End Region

#End Region

#Region "5.3 Validating - Detail_Taxes"

#Region "Function : csRequiredInv"

  Private Function RequiredInv() As Boolean
    If Not _apSetup.IsInvVAT Then Return True
    ' Invoice checks are skipped when invoice VAT is off or nudiData is 0.
    If Convert.ToByte(nudiData.Value) = 0 Then Return True


    RequiredInv = True

    VatGrid.ErrorClear()

    With dgvDetail
      .ErrorClear()

      For i As Integer = 0 To .RowCount - 1
        If JS_fIsNull(.Item("OffAcctID1", i).Value, "").Equals("") AndAlso .Item("BaseAmt", i).Value = 0 AndAlso i = .RowCount - 1 Then
        Else
          ' VatGrid row i is read as the invoice for dgvDetail row i, so the two grids must keep
          ' matching row order. Only rows whose OffAcctID2 contains "133" or "3331" need invoice
          ' fields.
          If .Item("BaseAmt2", i).Value <> 0 Then
            If JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("133") _
            OrElse JS_fIsNull(.Item("OffAcctID2", i).Value, "").Contains("3331") Then
              With VatGrid
                If JS_fIsNull(.Item("InvSeri", i).Value, "").Equals("") Then
                  .Item("InvSeri", i).ErrorText = "Ô này bắt buộc nhập."
                  RequiredInv = False
                End If
                If JS_fIsNull(.Item("InvNo", i).Value, "").Equals("") Then
                  .Item("InvNo", i).ErrorText = "Ô này bắt buộc nhập."
                  RequiredInv = False
                End If
                If JS_fIsNull(.Item("InvName", i).Value, "").Equals("") Then
                  .Item("InvName", i).ErrorText = "Ô này bắt buộc nhập."
                  RequiredInv = False
                End If
                If JS_fIsNull(.Item("TaxCode", i).Value, "").Equals("") Then
                  .Item("TaxCode", i).ErrorText = "Ô này bắt buộc nhập."
                  RequiredInv = False
                End If
                If JS_fIsNull(.Item("InvRemarks", i).Value, "").Equals("") Then
                  .Item("InvRemarks", i).ErrorText = "Ô này bắt buộc nhập."
                  RequiredInv = False
                End If
              End With
            End If
          End If
        End If
      Next i
    End With


    ' On failure the invoice tab (index 1) of SuperTabControl3 is shown. RequiredCell shows index
    ' 0 instead.
    If RequiredInv = False Then SuperTabControl3.SelectedTabIndex = 1
  End Function

#End Region

#End Region


End Class
