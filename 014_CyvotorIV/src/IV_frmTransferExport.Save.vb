' Validates, stages and saves a stock transfer document with its item lines, and also prints it
' and manages its document number. Saving runs in a fixed order: a fresh session ID is made, the
' grid rows are written to a staging procedure under that ID, the location, number and duplicate
' checks run, and then one master procedure is called in a transaction with the same session ID.
' RowID is the shared session key that SaveDetail, Save, Print and btnIVB all pass to the server.
' Status (1, 2 or 3) decides which buttons are enabled, how the number is made and which audit
' action is logged.
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.CZ.MenuCZ
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class IV_frmTransferExport
    Inherits JS_Form

    ''' <summary>
    ''' Checks every detail row and does not stop at the first failure. Each empty or invalid cell
    ''' gets error text and its column is made visible, so the user sees every problem at once.
    ''' Returns False if any check failed. Note that the loop can also change data through QtyCalc.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim _Value As Boolean = True, i As Integer

        With dgvDetail
            .ErrorClear()

            For i = 0 To .RowCount - 1
                ' An empty ItemID on the last row is treated as the blank entry row, and Continue
                ' For skips all checks for it. An empty ItemID on any other row is an error.
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") AndAlso i = .RowCount - 1 Then
                    Continue For
                ElseIf JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                    .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    _Value = False
                End If

                If JS_fIsNull(.Item("StoreID1", i).Value, "").Equals("") Then
                    .Item("StoreID1", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("StoreID1").Visible = True
                    _Value = False
                End If

                If JS_fIsNull(.Item("StoreID2", i).Value, "").Equals("") Then
                    .Item("StoreID2", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("StoreID2").Visible = True
                    _Value = False
                End If

                ' Factor must be positive. For example, 0 or -1 is flagged here.
                If .Item("Factor", i).Value <= 0 Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    _Value = False
                End If

                ' A factor of 1 is only accepted when IsSameUM(i) holds for the row. Otherwise it
                ' is marked as missing even though it is positive.
                If .Item("Factor", i).Value = 1 AndAlso Not IsSameUM(i) Then
                    .Item("Factor", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    _Value = False
                End If

                ' Color and size are only required when the item's IsColor or IsSize flag, read
                ' through JS_fC01, equals 1.
                If JS_fC01(.Item("IsColor", i).Value) = 1 Then
                    If JS_fIsNull(.Item("ColorID", i).Value, "").Equals("") Then
                        .Item("ColorID", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ColorID").Visible = True
                        _Value = False
                    End If
                End If

                If JS_fC01(.Item("IsSize", i).Value) = 1 Then
                    If .Item("ItemSize", i).Value = 0 Then
                        .Item("ItemSize", i).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ItemSize").Visible = True
                        _Value = False
                    End If
                End If

                If JS_fIsNull(.Item("InvAcctID1", i).Value, "").Equals("") Then
                    .Item("InvAcctID1", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("InvAcctID1").Visible = True
                    _Value = False
                End If

                If JS_fIsNull(.Item("InvAcctID2", i).Value, "").Equals("") Then
                    .Item("InvAcctID2", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("InvAcctID2").Visible = True
                    _Value = False
                End If

                If .Item("InvQty", i).Value = 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("InvQty").Visible = True
                    _Value = False
                End If

                ' When IsSameUM holds but InvQty and VolQty differ, QtyCalc is run on InvQty for
                ' that row before the save goes on.
                If .Item("InvQty", i).Value <> .Item("VolQty", i).Value AndAlso IsSameUM(i) Then
                    QtyCalc("InvQty", i)
                End If
            Next
        End With

        Return _Value
    End Function

    ''' <summary>
    ''' Each step returns early on failure, so Save runs only after validation, staging, the
    ''' location check, numbering and both duplicate checks have passed.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim _Value As Byte

        ' A new session ID is made for each attempt, so the staged detail rows from SaveDetail and
        ' the master call in Save are matched by the same key.
        RowID = JS_NewID()

        If Not BefSave() Then Exit Sub

        If Not SaveDetail() Then Exit Sub

        ' The location check runs after SaveDetail has staged the rows, and it gets that same
        ' session ID.
        If Not JS_fCheckLocation(TransID, RowID) Then Exit Sub
        ' AutoID runs before the duplicate check, so the check sees the number that will actually
        ' be saved.
        If Not AutoID() Then Exit Sub

        ' The current master row ID is passed along with the number. A duplicate error is shown on
        ' the document field and focus is moved there.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        If IsInvDup() Then Exit Sub

        ' Status is captured before Save and LockEdit run, so the audit entry records Add for
        ' status 2 and Edit otherwise.
        _Value = Status

        If Save() Then

            LoadDetail(lblMRowID.Text)
            LockEdit()

            JS_sAuditLog(MenuID, IIf(_Value = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sends every header field to IV_spTransferItem_Save in one transaction. Returns True only
    ''' after a commit; any exception rolls back, shows the message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Dim _Value As Boolean = False
        Dim CommandSQL As New SqlCommand
        Dim SQLConnect As New SqlConnection(AP_Code.CNN)

        Dim Tran As SqlTransaction = Nothing

        Try
            SQLConnect.Open()
            Tran = SQLConnect.BeginTransaction("A")
            With CommandSQL
                .Connection = SQLConnect
                ' A timeout of 0 makes the command wait with no time limit.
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
                .Parameters.AddWithValue("@InvForm", txtInvForm.Text)
                .Parameters.AddWithValue("@InvSeri", txtInvSeri.Text)
                ' The invoice number is built from nudInvValue by JS_fInvNo, and the raw value is
                ' also sent as @InvValue.
                .Parameters.AddWithValue("@InvNo", JS_fInvNo(nudInvValue.Value))
                .Parameters.AddWithValue("@InvValue", nudInvValue.Value)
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
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)

                ' @iSave carries the current Status, and @SessionID ties this master call to the
                ' rows SaveDetail staged under the same RowID.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)

                .ExecuteNonQuery()
            End With

            Tran.Commit()

            ' The binding source's pending edit is ended only after a successful commit.
            bds.EndEdit()

            _Value = True
        Catch ex As Exception
            ' Rollback is wrapped in its own Try. If Open or BeginTransaction failed, Tran is
            ' Nothing, and the error from that rollback is swallowed so the original message is
            ' still the one shown.
            Try
                Tran.Rollback()
            Catch ex1 As Exception
            End Try

            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()

            CommandSQL.Dispose()
        End Try

        Return _Value
    End Function

    ''' <summary>
    ''' RejectChanges reverts the header table's uncommitted edits. The detail grid is then reloaded
    ''' from the database for the current master ID.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()

        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the setup and transaction objects on every status change, so values such as IsAuto
    ''' are read fresh.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status 'dung cho ham tu dong focus control

        ' A status above 1 switches to the detail tab, which is index 1.
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton

        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext

        btnISID.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton

        ' The document number button follows CanEdit in status 1, is always enabled in status 2,
        ' and is disabled otherwise.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))

        btnInvValue.Enabled = IIf(Status = 2, True, False)
        btnConfirm.Enabled = CanEdit AndAlso Status = 1
        ' The number box is locked when numbering is automatic, and also in status 3.
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Builds a document list under the session ID, saves it so the print call can read it, then
    ''' deletes it afterwards. On the detail tab only the current document is listed. Otherwise each
    ''' selected cell in the DocumentID column adds that row's MRowID.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)

        '-----Tao table Report Filter-----
        Dim _DocumentList As New ALL.AP_DocumentList
        _DocumentList.SessionID = RowID

        If SuperTabControl1.SelectedTabIndex = 1 Then
            _DocumentList.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then _DocumentList.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If

        _DocumentList.Save()

        Dim _Obj As New JS_MenuRun

        With _Obj
            .MenuID = _PrintID
            .SessionID = _DocumentList.SessionID
            .EntryID = lblMRowID.Text

            .CanPrt = CanPrt
            ' The invoice value is passed to the report as iOption.
            .iOption = nudInvValue.Value
        End With

        JS_PrintCZ(_Obj)

        _DocumentList.Del()
    End Sub

    ''' <summary>
    ''' Lists every grid row that has an ItemID, with its color and size, and leaves store,
    ''' location, account and quantities blank or zero. The list is written under the session ID and
    ''' printed. Del runs before Save so earlier rows for the same session are cleared.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub

        Dim _ItemList As New AP_ItemList

        With dgvDetail
            For Row As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", Row).Value, "").Equals("") Then Continue For

                _ItemList.InvAcctID = ""
                _ItemList.StoreID = ""
                _ItemList.LocationID = ""

                _ItemList.ItemID = .Item("ItemID", Row).Value
                _ItemList.ColorID = .Item("ColorID", Row).Value
                _ItemList.ItemSize = .Item("ItemSize", Row).Value
                _ItemList.InvQty = 0
                _ItemList.VolQty = 0

                _ItemList.RowAdd()
            Next
        End With

        With _ItemList
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

#Region "Detail"

    ''' <summary>
    ''' Writes every non-deleted grid row to IV_spTransferItemDetailTmp_Save under the session ID.
    ''' Returns False and shows the error if anything throws. No transaction is used here.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim _Value As Boolean = False
        Dim SQLCommand_Insert As New SqlCommand
        Dim SQLCommand_Update As New SqlCommand
        Dim SQLConnect As New SqlConnection(AP_Code.CNN)
        Dim SQLAdapter As New SqlDataAdapter

        Try
            ' Commits the cell being edited, so its value reaches _dtD before the rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)

            For Row As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(Row).RowState = DataRowState.Deleted Then Continue For

                ' Unchanged rows are forced to Added so they are staged too. For example, with
                ' three loaded rows and no edits, all three are still sent.
                If _dtD.Rows(Row).RowState = DataRowState.Unchanged Then _dtD.Rows(Row).SetAdded()

                ' iRow is the table position plus one. Deleted rows keep their index, so if row 0
                ' is deleted, the next row gets iRow 2.
                _dtD.Rows(Row).Item("iRow") = Row + 1
                _dtD.Rows(Row).EndEdit()
            Next

            If SQLConnect.State <> ConnectionState.Open Then SQLConnect.Open()

            SQLAdapter.InsertCommand = SQLCommand_Insert

            With SQLAdapter.InsertCommand
                .Connection = SQLConnect
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "IV_spTransferItemDetailTmp_Save"
                ' These parameters are bound to source columns by name, so the adapter fills them
                ' from each row in turn.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@PPMRowID", SqlDbType.VarChar, 50, "PPMRowID")
                .Parameters.Add("@PMMRowID", SqlDbType.VarChar, 50, "PMMRowID")
                .Parameters.Add("@PMFRowID", SqlDbType.VarChar, 50, "PMFRowID")
                .Parameters.Add("@ITMRowID", SqlDbType.VarChar, 50, "ITMRowID")
                .Parameters.Add("@ITDRowID", SqlDbType.VarChar, 50, "ITDRowID")

                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                '-----Color-----
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                '-----Size-----
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                '-----Kho/Kệ-----
                .Parameters.Add("@StoreID1", SqlDbType.VarChar, 30, "StoreID1")
                .Parameters.Add("@StoreID2", SqlDbType.VarChar, 30, "StoreID2")
                .Parameters.Add("@LocationID1", SqlDbType.VarChar, 30, "LocationID1")
                .Parameters.Add("@LocationID2", SqlDbType.VarChar, 30, "LocationID2")
                '-----UM-----
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@PkgQty", SqlDbType.Decimal, 20, "PkgQty")
                .Parameters.Add("@InvCost", SqlDbType.Decimal, 20, "InvCost")
                .Parameters.Add("@VolCost", SqlDbType.Decimal, 20, "VolCost")
                .Parameters.Add("@CostAmt", SqlDbType.Decimal, 20, "CostAmt")
                '-----UM-----
                .Parameters.AddWithValue("@InvQtyExt", 0)
                .Parameters.AddWithValue("@VolQtyExt", 0)

                .Parameters.Add("@InvAcctID1", SqlDbType.VarChar, 30, "InvAcctID1")
                .Parameters.Add("@InvAcctID2", SqlDbType.VarChar, 30, "InvAcctID2")

                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            ' Modified rows go through the same staging procedure as added rows.
            SQLAdapter.UpdateCommand = SQLAdapter.InsertCommand

            Dim _Table As DataTable
            ' Added (4) plus Modified (16) combine as flags. GetChanges returns Nothing when there
            ' are no such rows, and then Update is skipped.
            _Table = _dtD.GetChanges(DataRowState.Added + DataRowState.Modified)

            If Not _Table Is Nothing Then SQLAdapter.Update(_Table)

            _Value = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            SQLConnect.Close()
            SQLConnect.Dispose()
        End Try

        Return _Value
    End Function

    ''' <summary>
    ''' In status 1, an existing number is changed through a dialog and the new number is taken only
    ''' on OK. In any other status, a number is generated instead.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID : .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text

                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' With manual numbering, the result is the inverse of JS_fErrorPro on the number field. In
    ''' status 3 the existing number is kept. Otherwise JS_Automatic creates a number and its
    ''' AutomaticText, which Save later sends. If that fails, both are cleared and False is
    ''' returned.
    ''' </summary>
    Private Function AutoID() As Boolean
        Dim _Value As Boolean = True

        If Not _Trans.IsAuto Then
            Return Not JS_fErrorPro(txtDocumentID, Status, "")
        End If

        If Status = 3 Then Return True
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = nudiData.Value
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value

            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = "" : txtDocumentID.Tag = ""
                _Value = False
            End If
        End With

        Return _Value
    End Function

    ''' <summary>
    ''' No row is added when lblIRSMRowID holds a value. A new row gets empty strings for its link
    ''' IDs and default stores from the profile combo's StoreID1 and StoreID2 columns.
    ''' </summary>
    Private Sub DataAddRow()
        'Xuat Kho Noi bo thi khong tu dong them dong
        If Not lblIRSMRowID.Text.Equals("") Then Exit Sub

        JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)

            .Item("SOMRowID") = "" : .Item("PPMRowID") = ""
            .Item("PMMRowID") = "" : .Item("PMFRowID") = ""
            .Item("ITMRowID") = "" : .Item("ITDRowID") = ""

            .Item("StoreID1") = cmbProfileID.ColValue("StoreID1")
            .Item("StoreID2") = cmbProfileID.ColValue("StoreID2")
        End With
    End Sub
#End Region

End Class
