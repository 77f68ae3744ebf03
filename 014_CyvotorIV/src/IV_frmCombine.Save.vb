' Saves a combine document that pairs export rows (dgvE/_dtE) with import rows (dgvI/_dtI) through
' a shared OffsetID. It also validates the import grid and handles undo, the form's status-change
' UI and printing. On Save click, a fresh RowID becomes the session key. Detail rows are staged
' under that key by SaveE and SaveI. The header procedure then receives the same key as @SessionID
' inside one SQL transaction. Each step returns a Boolean, and the first False stops the sequence
' before anything later runs.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Partial Public Class IV_frmCombine
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Returns False if any import row fails a check. It sets the error text on the offending cell
    ''' and makes that cell's column visible, so hidden columns show their errors. A blank ItemID is
    ''' skipped only on the grid's last row; on any other row it is an error.
    ''' </summary>
    Private Function RequiredCellI() As Boolean
        RequiredCellI = True
        dgvI.ErrorClear()
        For i As Integer = 0 To dgvI.RowCount - 1
            If JS_fIsNull(dgvI("ItemID", i).Value, "").Equals("") AndAlso i = dgvI.RowCount - 1 Then Continue For
            If JS_fIsNull(dgvI("ItemID", i).Value, "").Equals("") Then dgvI("ItemID", i).ErrorText = "Ô này bắt buộc nhập." : RequiredCellI = False
            If JS_fIsNull(dgvI("StoreID", i).Value, "").Equals("") Then dgvI("StoreID", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("StoreID").Visible = True : RequiredCellI = False
            ' A Factor of zero or less fails. A Factor of exactly 1 also fails when IsSameUMI(i)
            ' is False. For example, Factor 1 with differing units is flagged, while Factor 1 with
            ' the same unit passes.
            If dgvI("Factor", i).Value <= 0 Then dgvI("Factor", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("Factor").Visible = True : RequiredCellI = False
            If dgvI("Factor", i).Value = 1 AndAlso Not IsSameUMI(i) Then dgvI("Factor", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("Factor").Visible = True : RequiredCellI = False
            ' Color is required only when IsColor converts to 1 through JS_fC01. Size is required
            ' on the same terms through IsSize.
            If JS_fC01(dgvI("IsColor", i).Value) = 1 Then If JS_fIsNull(dgvI("ColorID", i).Value, "").Equals("") Then dgvI("ColorID", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("ColorID").Visible = True : RequiredCellI = False
            If JS_fC01(dgvI("IsSize", i).Value) = 1 Then If dgvI("ItemSize", i).Value = 0 Then dgvI("ItemSize", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("ItemSize").Visible = True : RequiredCellI = False
            If JS_fIsNull(dgvI("InvAcctID", i).Value, "").Equals("") Then dgvI("InvAcctID", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("InvAcctID").Visible = True : RequiredCellI = False
            If dgvI("InvQty", i).Value = 0 Then dgvI("InvQty", i).ErrorText = "Ô này bắt buộc nhập." : dgvI.Columns("InvQty").Visible = True : RequiredCellI = False

            ' Runs for every checked row, even one that just failed. When the units match but
            ' InvQty and VolQty differ (for example 5 and 4), QtyCalcI recalculates from InvQty;
            ' the function's result is not changed by this.
            If dgvI("InvQty", i).Value <> dgvI("VolQty", i).Value AndAlso IsSameUMI(i) Then QtyCalcI("InvQty", i)
        Next
    End Function

    ''' <summary>
    ''' Returns True if any export row with an ItemID has no import row sharing its OffsetID, or any
    ''' import row lacks an export counterpart. AcceptChanges first drops rows marked Deleted, so
    ''' the queries below never read a deleted row's fields. It also resets row states; SaveE
    ''' compensates by re-marking Unchanged rows as Added.
    ''' </summary>
    Private Function IsNoneIE() As Boolean
        _dtE.AcceptChanges()
        _dtI.AcceptChanges()
        Dim n As Boolean = False
        For i As Integer = 0 To dgvE.RowCount - 1
            ' Skips export rows whose ItemID is DBNull or an empty string.
            If Not (dgvE("ItemID", i).Value IsNot DBNull.Value AndAlso Not dgvE("ItemID", i).Value.Equals("")) Then Continue For
            Dim Offset As Integer = dgvE("OffsetID", i).Value

            ' For example, an export row with OffsetID 3 and no import row with OffsetID 3 gives
            ' zero matches and is flagged below.
            Dim dtEditE = From row In _dtI Where row.Field(Of Integer)("OffsetID") = Offset Select row

            ' The loop does not stop at the first mismatch, so every unmatched row gets its own
            ' error text.
            If dtEditE.Count <= 0 Then
                n = True
                dgvE.Rows(i).ErrorText = "Mặt hàng này không có mặt hàng đối ứng phần Nhập."
            End If
        Next
        With dgvI
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                Dim Offset As Integer = .Item("OffsetID", i).Value

                Dim dtEditI = From row In _dtE Where row.Field(Of Integer)("OffsetID") = Offset Select row

                If dtEditI.Count <= 0 Then
                    n = True
                    .Rows(i).ErrorText = "Mặt hàng này không có mặt hàng đối ứng phần Xuất."
                End If
            Next
        End With
        Return n
    End Function

    ''' <summary>
    ''' Each step must succeed before the next runs: checks, export staging, import staging,
    ''' location check, numbering, duplicate check, header save, then reload, lock and audit. A new
    ''' RowID per click keeps this save's staged rows apart from earlier attempts.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveE() Then Exit Sub
        If Not SaveI() Then Exit Sub
        If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        ' Checks the document number against others of this transaction type, excluding the
        ' current MRowID. A duplicate aborts before the header is written.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : txtDocumentID.Focus() : Exit Sub
        ' Status is copied before Save, LoadDetail and LockEdit run. The audit entry then records
        ' "Add" only when the form was in status 2.
        Dim St As Byte = Status
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog(MenuID, IIf(St = 2, "Add", "Edit"), txtDocumentID.Text, 0)
    End Sub

    Private Function Save() As Boolean
        Save = False
        Dim cn As New SqlConnection(AP_Code.CNN), cmd As New SqlCommand
        Dim tran As SqlTransaction = Nothing
        Try
            cn.Open()
            tran = cn.BeginTransaction("A")
            With cmd
                .Connection = cn
                ' A CommandTimeout of 0 lets the procedure run with no time limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spCombine_Save"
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
                .Parameters.AddWithValue("@TransID", TransID)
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
                ' The Tag of the document-number box is sent as AutomaticText, or an empty string
                ' when it is null.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            ' The binding source's pending edit is ended only after the commit, so a failed save
            ' leaves the edit open.
            bds.EndEdit()
            Save = True
        Catch ex As Exception
            ' Rollback has its own Try so that its failure never hides the original error. This
            ' covers a tran that is still Nothing because Open or BeginTransaction threw.
            Try : tran.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Discards unsaved changes in _dt, locks the form again and reloads the detail of the current
    ''' MRowID.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' Rebuilds the setup and transaction objects for the new status and switches to tab 1 when the
    ''' status is above 1. btnID follows CanEdit in status 1, is always enabled in status 2, and is
    ''' disabled otherwise. The document number is locked when the transaction numbers itself or the
    ''' status is 3.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status

        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvE.AllowUserToAddRows = False
        dgvE.EnterMode = JS_GridX.EnterModeValue.None
        btnItem.Enabled = Not CloseButton
        btnIR.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        If _Trans.IsAuto Then
            txtDocumentID.Enabled = False
        End If
        If Status = 3 Then
            txtDocumentID.Enabled = False
        End If
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' Builds a document list under the RowID session. On tab 1 it holds the open document.
    ''' Otherwise each selected cell in the DocumentID column adds its row's MRowID, and selections
    ''' in other columns are ignored. The list is saved before printing and deleted afterward.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim lst As New ALL.AP_DocumentList
        lst.SessionID = RowID
        If SuperTabControl1.SelectedTabIndex = 1 Then
            lst.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then lst.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If

        lst.Save()

        Dim MenuR As New Libs.JS_MenuRun
        With MenuR
            .MenuID = _PrintID
            .SessionID = lst.SessionID
            .CanPrt = CanPrt
        End With

        CZ.MenuCZ.JS_PrintCZ(MenuR)
        lst.Del()
    End Sub

    ''' <summary>
    ''' Collects every export and import row that has an ItemID into one item list. Export rows are
    ''' sent with empty store and location; import rows carry their own StoreID and LocationID.
    ''' Quantities are set to 0, and the list is saved under RowID with iData 1 and then printed.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvE.RowCount <= 0 Then Exit Sub
        Dim lstL As New ALL.AP_ItemList()
        With dgvE
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For

                lstL.InvAcctID = ""
                lstL.StoreID = ""
                lstL.LocationID = ""
                lstL.ItemID = .Item("ItemID", i).Value
                lstL.ColorID = .Item("ColorID", i).Value
                lstL.ItemSize = .Item("ItemSize", i).Value
                lstL.InvQty = 0
                lstL.VolQty = 0
                lstL.RowAdd()
            Next
        End With
        With dgvI
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For

                lstL.InvAcctID = ""
                lstL.StoreID = .Item("StoreID", i).Value
                lstL.LocationID = JS_fIsNull(.Item("LocationID", i).Value, "")
                lstL.ItemID = .Item("ItemID", i).Value
                lstL.ColorID = .Item("ColorID", i).Value
                lstL.ItemSize = .Item("ItemSize", i).Value
                lstL.InvQty = 0
                lstL.VolQty = 0
                lstL.RowAdd()
            Next
        End With

        With lstL
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    ''' <summary>
    ''' Stages export rows through IV_spCombineDetailTmp_Save with IsImport 0 and the RowID session.
    ''' It returns True also when there is nothing to send. It uses no transaction, so a failure
    ''' here only shows the error and returns False.
    ''' </summary>
    Private Function SaveE() As Boolean
        SaveE = False
        Dim cmd As New SqlCommand, cmdI As New SqlCommand, cn As New SqlConnection(AP_Code.CNN), da As New SqlDataAdapter
        Try
            ' Commits the cell being edited into _dtE so its value is included in this save.
            dgvE.CommitEdit(DataGridViewDataErrorContexts.Commit)

            ' Each non-deleted row is forced into the change set, and iRow is numbered from its
            ' table position. For example, with three rows and the second deleted, the rows get
            ' iRow 1 and 3. Rows that were already Modified keep that state and go through
            ' UpdateCommand.
            For i As Integer = 0 To _dtE.Rows.Count - 1
                If _dtE.Rows(i).RowState = DataRowState.Deleted Then Continue For
                If _dtE.Rows(i).RowState = DataRowState.Unchanged Then _dtE.Rows(i).SetAdded()
                _dtE.Rows(i)("iRow") = i + 1
                _dtE.Rows(i).EndEdit()
            Next

            If Not cn.State = ConnectionState.Open Then cn.Open()

            With da
                .InsertCommand = cmdI
                With .InsertCommand
                    .Connection = cn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure

                    .Parameters.Clear()
                    .CommandText = "IV_spCombineDetailTmp_Save"
                    .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 30, "LocationID")
                    .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                    .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                    .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                    .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 30, "InvAcctID")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")

                    .Parameters.Add("@OffsetID", SqlDbType.Int, 250, "OffsetID")
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    .Parameters.AddWithValue("@IsImport", 0)
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                ' Modified rows go to the same staging procedure as added rows.
                .UpdateCommand = .InsertCommand

                ' GetChanges returns Nothing when no row is Added or Modified. In that case Update
                ' is skipped.
                Dim dtChangeE As DataTable = _dtE.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dtChangeE Is Nothing Then
                    .Update(dtChangeE)
                End If
            End With

            SaveE = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...") : Exit Function
        Finally
            cn.Close()
            cn.Dispose()
        End Try
    End Function
End Class
