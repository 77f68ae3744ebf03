' Saves an inventory item-transfer document and handles the form's other toolbar and detail-grid
' actions. A save click writes the detail rows through one stored procedure under a fresh session
' ID in RowID. It then settles the document number and saves the header in a transaction that
' carries the same session ID, then reloads and locks the form. Printing and the item-list button
' also hand their rows to list objects keyed by RowID. Status drives which buttons are enabled and
' how the document number is assigned.
Imports Cyvotor.CZ
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports DevComponents.DotNetBar
Imports Cyvotor.Dock
Imports System.Data.SqlClient

Partial Public Class IV_frmTransferItem
    Inherits Cyvotor.Libs.JS_Form

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick

        ' A new session ID is taken on every save click, before SaveDetail, because both
        ' SaveDetail and Save send RowID as @SessionID. A repeated click after a failed attempt
        ' therefore writes its detail rows under a different session.
        RowID = JS_NewID()

        Dim _Status As Byte
        If BefSave() = False Then Exit Sub

        ' Detail rows are sent before the location check, numbering and duplicate check.
        ' SaveDetail runs outside Save's transaction, so if a later step stops the save, the rows
        ' already written under this session ID are not rolled back.
        If SaveDetail() = False Then Exit Sub

        If JS_fCheckLocation(TransID, RowID) = False Then Exit Sub

        If AutoID() = False Then Exit Sub

        ' The duplicate check runs after AutoID, so it tests the number that will actually be
        ' saved, including a freshly generated one.
        If JS_DupEntryID(TransID, lblMRowID.Text, CStr(txtDocumentID.Text)) = True Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        ' Status is copied before Save and the reload and lock that follow, so the audit entry
        ' uses the status the record was saved under: 2 is logged as "Add", and any other value as
        ' "Edit".
        _Status = Status

        If Save() = True Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
       
    End Sub
    ''' <summary>
    ''' Sends the header fields to one stored procedure inside a transaction and returns True only
    ''' after commit. On any exception it rolls back, shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean

        Dim _flag As Boolean = False
        Dim _sqlCnn As New SqlConnection(AP_Code.CNN)
        Dim _Tran As SqlTransaction = Nothing
        Dim _sqlCmd As New SqlClient.SqlCommand

        Try
            _sqlCnn.Open()
            _Tran = _sqlCnn.BeginTransaction("A")
            With _sqlCmd
                .Connection = _sqlCnn
                ' A timeout of 0 lets the procedure run without an ADO.NET time limit.
                .CommandTimeout = 0
                .Transaction = _Tran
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
                ' The branch combo fills both @BranchID and @ITBranchID.
                .Parameters.AddWithValue("@ITBranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                ' The invoice parameters are always sent empty or zero from this form.
                .Parameters.AddWithValue("@InvForm", "")
                .Parameters.AddWithValue("@InvSeri", "")
                .Parameters.AddWithValue("@InvNo", "")
                .Parameters.AddWithValue("@InvValue", 0)
                .Parameters.AddWithValue("@TransporterID", cmbTransporterID.Text)
                .Parameters.AddWithValue("@IRSMRowID", lblIRSMRowID.Text)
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
                ' The Tag holds the text AutoID stored with a generated number. When the Tag is
                ' empty, an empty string is sent.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' Status goes to the procedure as @iSave, and RowID as @SessionID, the same value
                ' SaveDetail attached to each detail row.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)

                .ExecuteNonQuery()

            End With

            _Tran.Commit()
            ' The binding source ends its edit only after the commit succeeds, so a failed save
            ' leaves the pending edit open.
            bds.EndEdit()
            _flag = True
        Catch ex As Exception
            ' _Tran is still Nothing if Open or BeginTransaction threw. The inner Try swallows
            ' that rollback failure so the original error message is the one shown.
            Try
                _Tran.Rollback()
            Catch ex2 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally

            ' The connection and command are released on both the success and failure paths.
            _sqlCnn.Close()
            _sqlCnn.Dispose()
            _sqlCmd.Dispose()
        End Try


        Return _flag

    End Function
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Drops unsaved header changes in _dt, then relocks the form and reloads the detail rows
        ' from the database for the current MRowID.
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' _AP and _Trans are rebuilt on each status change, and the IsAuto check below and AutoID
        ' both read this _Trans instance.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1

        ' The list grid is usable only when CloseButton is True, while the detail buttons below
        ' follow the opposite setting.
        dgvList.Enabled = CloseButton

        dgvDetail.AllowUserToAddRows = False

        dgvDetail.EnterMode = JS_Grid.EnterModeValue.Selected

        btnExcel.Enabled = Not CloseButton
        btnIS.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton

        ' Status 1 enables the document-number button only if CanEdit is True. Status 2 always
        ' enables it, and any other status disables it.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        btnIST.Enabled = Not CloseButton

        If _Trans.IsAuto = True Then
            txtDocumentID.Enabled = False
        End If

        If Status = 3 Then txtDocumentID.Enabled = False
        btnConfirm.Enabled = CanEdit AndAlso Status = 1
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub
    ''' <summary>
    ''' Builds a document list under RowID, runs the print menu with that session ID, and deletes
    ''' the list afterwards.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)

        Dim _RL As New AP_DocumentList
        _RL.SessionID = RowID
        With _RL
            ' On the detail tab (index 1) only the open document is printed.
            If SuperTabControl1.SelectedTabIndex = 1 Then
                .RowAdd(lblMRowID.Text)
            Else
                With dgvList
                    For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                        ' Only cells in the DocumentID column count. Selecting cells in other
                        ' columns of a row does not add that row again.
                        If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                            _RL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                        End If
                    Next
                End With
            End If
            .Save()
        End With

        Dim _NL As New JS_MenuRun
        With _NL
            .MenuID = _PrintID
            .SessionID = _RL.SessionID
            .CanPrt = CanPrt
        End With

        MenuCZ.JS_PrintCZ(_NL)

        _RL.Del()

    End Sub
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click

        ' Collects ItemID, ColorID and ItemSize from every detail row whose ItemID is not empty.
        ' Store, location and account are left blank and quantities are zero.
        If dgvDetail.RowCount <= 0 Then
            Exit Sub
        End If
        Dim _RL As New AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                Else
                    _RL.InvAcctID = ""
                    _RL.StoreID = ""
                    _RL.LocationID = ""
                    _RL.ItemID = .Item("ItemID", i).Value
                    _RL.ColorID = .Item("ColorID", i).Value
                    _RL.ItemSize = .Item("ItemSize", i).Value
                    _RL.InvQty = 0
                    _RL.VolQty = 0
                    _RL.RowAdd()
                End If
            Next

        End With

        With _RL
            ' The list is tagged with RowID and iData 1, and then Del, Save and Print are called
            ' in that order.
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

#Region "Detail Handle"

    ''' <summary>
    ''' Writes the detail table through IV_spTransferItemDetailTmp_Save with the current session ID.
    ''' It returns False after showing the error if anything throws.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim _flag As Boolean = False

        Dim _sqlComIns As New SqlCommand
        Dim _sqlComDel As New SqlCommand

        Dim _sqlCnn As New SqlConnection(AP_Code.CNN)
        Dim _sqlDap As New SqlDataAdapter

        Try

            ' Pushes a cell still being edited in the grid into _dtD, so the adapter sees its
            ' value.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            For i As Integer = 0 To _dtD.Rows.Count - 1
                ' Deleted rows are skipped, because reading or setting their fields would throw.
                If _dtD.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    ' Unchanged rows are marked Added so that every live row is sent under the new
                    ' session ID, not only the edited ones.
                    If _dtD.Rows(i).RowState = DataRowState.Unchanged Then _dtD.Rows(i).SetAdded()

                    ' iRow comes from the position in _dtD, and deleted rows still hold a
                    ' position. For rows A, deleted B and C, A gets iRow 1 and C gets iRow 3.
                    _dtD.Rows(i).Item("iRow") = i + 1

                    _dtD.Rows(i).EndEdit()
                End If
            Next


            ' Opening the connection here means the adapter uses it as given, and the Finally
            ' block closes it.
            If _sqlCnn.State <> ConnectionState.Open Then _sqlCnn.Open()

            _sqlDap.InsertCommand = _sqlComIns
            With _sqlDap.InsertCommand
                .Connection = _sqlCnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "IV_spTransferItemDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@ITMRowID", SqlDbType.VarChar, 50, "ITMRowID")
                .Parameters.Add("@ITDRowID", SqlDbType.VarChar, 50, "ITDRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID1", SqlDbType.VarChar, 30, "StoreID1")
                .Parameters.Add("@StoreID2", SqlDbType.VarChar, 30, "StoreID2")
                .Parameters.Add("@LocationID1", SqlDbType.VarChar, 30, "LocationID1")
                .Parameters.Add("@LocationID2", SqlDbType.VarChar, 30, "LocationID2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                ' The two extra quantity parameters are fixed at 0 instead of being mapped to
                ' columns.
                .Parameters.AddWithValue("@InvQtyExt", 0)
                .Parameters.AddWithValue("@VolQtyExt", 0)
                .Parameters.Add("@InvAcctID1", SqlDbType.VarChar, 30, "InvAcctID1")
                .Parameters.Add("@InvAcctID2", SqlDbType.VarChar, 30, "InvAcctID2")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Modified rows go through the same procedure as added rows.
            _sqlDap.UpdateCommand = _sqlDap.InsertCommand

            Dim _dtS As DataTable

            ' Deleted rows are never sent. GetChanges returns Nothing when no added or modified
            ' rows exist, and the Update call is then skipped.
            _dtS = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)


            If Not _dtS Is Nothing Then _sqlDap.Update(_dtS)
            _flag = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _sqlCnn.Close()
            _sqlCnn.Dispose()
        End Try
        Return _flag
    End Function

    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' With status 1, the change dialog gets the current number as both the old and the new
        ' value, and the text box is updated only if the dialog returns OK. Any other status
        ' regenerates the number through AutoID and ignores its result.
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtDocumentID.Text = .EntryID2
                End If
            End With
        Else
            AutoID()
        End If
    End Sub
    ''' <summary>
    ''' Returns False when the document number is unusable, which stops the save click.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _flag As Boolean = True
        If _Trans.IsAuto = False Then
            ' With manual numbering, JS_fErrorPro returning True for the text box blocks the save.
            If JS_fErrorPro(txtDocumentID, Status, "") = True Then Return False
        Else
            ' With status 3, the existing number is kept as it is.
            If Status = 3 Then
                Return True
            End If
            Dim _Auto As New Cyvotor.Libs.JS_Automatic
            With _Auto
                .BranchID = cmbBranchID.Text
                .iData = nudiData.Value
                .TransID = TransID
                .ObjectID = cmbObjectID.Text
                .TransDate = cldDocumentDate.Value
                ' A generated number goes into Text and its companion text goes into Tag, which
                ' Save later sends as @AutomaticText. On failure both are cleared and the save
                ' stops.
                If .CreateID = True Then
                    txtDocumentID.Text = .DocumentID
                    txtDocumentID.Tag = .AutomaticText
                Else
                    txtDocumentID.Text = ""
                    txtDocumentID.Tag = ""
                    _flag = False
                End If
            End With
        End If
        Return _flag
    End Function
    Private Sub DataAddRow()
        ' Rows are added only when lblIRSMRowID is empty. A new row starts with blank link IDs and
        ' takes both store IDs from the selected profile's StoreID1 and StoreID2 columns.
        If lblIRSMRowID.Text.Equals("") Then
            JS_sDataAddRow(_dtD)
            With _dtD.Rows(_dtD.Rows.Count - 1)
                .Item("SOMRowID") = ""
                .Item("PPMRowID") = ""
                .Item("PMMRowID") = ""
                .Item("PMFRowID") = ""
                .Item("ITMRowID") = ""
                .Item("ITDRowID") = ""
                .Item("StoreID1") = cmbProfileID.ColValue("StoreID1")
                .Item("StoreID2") = cmbProfileID.ColValue("StoreID2")
            End With
        End If
    End Sub

#End Region

End Class
