Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Partial Public Class IM_frmImportConfirm
    Inherits Libs.JS_Form

    ''' <summary>
    ''' The grid's search bar supplies the WHERE text, which Find hands to the stored procedure
    ''' unchanged.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub

    ''' <summary>
    ''' Double-clicking a list row opens the detail tab; SuperTabControl1_SelectedTabChanged then
    ''' loads that document's lines while browsing.
    ''' </summary>
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Registers branch access for this session before querying: JS_Session is keyed by RowID with
    ''' all codes ("%"), and nothing is loaded when Save12 fails. The result replaces _dt and is
    ''' rebound to the list, action bar and header controls through bds, and LockEdit then sets
    ''' status 1 or 0 from the row count.
    ''' </summary>
    Private Sub Find(ByVal _Where As String)
        ' Blanking the id fires lblMRowID_TextChanged; the rebinding below sets it again from the
        ' current row.
        lblMRowID.Text = ""
        Dim _Session As New Libs.JS_Session()
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        ' Parameters pair by index: p(i) names the value o(i).
        Dim p(2) As String
        p(0) = "@SessionID"
        p(1) = "@Where"
        p(2) = "@OutputName"
        Dim o(2) As Object
        o(0) = RowID
        o(1) = _Where
        o(2) = Libs.JS_OutputName

        _dt = Libs.JS_fReturnDataTable("IV_spIEConfirm_Find", p, o, True)

        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds

        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Replaces _dtD with the lines of the given document, filtered by the import flag, and
        ' rebinds the detail grid and its bar; any unsaved line edits are discarded.
        _dtD = Libs.JS_fReturnDataTable("IV_spIEConfirmDetail_Load", New String() {"@MRowID", "@IsImport"}, New Object() {_MRowID, _IsImport}, True)

        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
    End Sub

    ''' <summary>
    ''' Adds a blank header row and fills in defaults; status 2 marks add mode, which SaveClick
    ''' later logs as "Add" and StatusChanged uses to keep the detail tab open.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The new row's place is looked up through the binding source rather than taken as the
        ' last table index, so the header controls move onto that row.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' A fresh MRowID is assigned here, and LoadDetail below loads lines for this not-yet-saved
        ' id.
        lblMRowID.Text = Libs.JS_NewID
        cldDocumentDate.Value = Today()
        cmbBranchID.Text = Libs.JS_BranchID
        nudiStatus.Value = 0
        nudiData.Value = 1
        ' StatusChanged disables txtDocumentID in edit mode; when it is disabled, focus goes to
        ' the date instead.
        If txtDocumentID.Enabled = True Then
            txtDocumentID.Focus()
        Else
            Me.cldDocumentDate.Focus()
            Me.cldDocumentDate.SelectAll()
        End If
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number is read before Del, because removing the row moves bds and changes what
        ' txtDocumentID shows, while the audit entry needs the deleted document's number.
        Dim _ID As String = txtDocumentID.Text
        If Del() = True Then
            Libs.JS_sAuditLog(MenuID, "Delete", _ID, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current document on the server and, only on success, removes its row locally and
    ''' picks a neighbouring position. With three rows, deleting position 2 leaves Count 2, so the
    ''' position moves to 1; deleting position 1 keeps position 1, which is now the next row;
    ''' deleting position 0 sets nothing.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim p(0) As String
        p(0) = "@MRowID"
        Dim o(0) As Object
        o(0) = lblMRowID.Text
        Dim _CurrentPos As Integer = bds.Position

        If Libs.JS_fExecuteNonQuery("IV_spIEConfirm_Del", p, o, True) = True Then
            Del = True
            bds.RemoveAt(_CurrentPos)
            ' AcceptChanges makes the removal final in _dt, so a later Undo (RejectChanges) cannot
            ' bring the row back.
            _dt.AcceptChanges()
            If _CurrentPos = bds.Count Then bds.Position = _CurrentPos - 1 Else If _CurrentPos > 0 Then bds.Position = _CurrentPos
        End If
    End Function

    ''' <summary>
    ''' The detail tab is shown before the EditEnable check, so even a refused edit lands on the
    ''' detail view.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = 3

        LoadDetail(lblMRowID.Text)
        ' When AP_DateLocked.Check returns True, the date stays editable and takes focus;
        ' otherwise the date is disabled and focus goes to the branch.
        If Libs.AP_DateLocked.Check(cldDocumentDate.Value) = True Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the shared error list and always returns True; BefSave stops only if this returns
    ''' False.
    ''' </summary>
    Private Function BefDetail() As Boolean
        Libs.AP_Err.Clear()
        BefDetail = True

    End Function

    ''' <summary>
    ''' Stages every detail line under this save's RowID and asks AP_ItemDetailBal whether the
    ''' quantities balance. A read-only or empty grid passes without a check, and null LocationID,
    ''' LotID and ItemSeri are sent as empty strings.
    ''' </summary>
    Private Function CheckItemBal() As Boolean
        If dgvDetail.ReadOnly = True Then Return True

        CheckItemBal = True

        If dgvDetail.RowCount <= 0 Then Return CheckItemBal

        Dim ItemBal As New ALL.AP_ItemDetailBal

        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                ItemBal.RowAdd(.Item("ItemID", i).Value, .Item("ColorID", i).Value, .Item("ItemSize", i).Value, .Item("StoreID", i).Value, CStr(Libs.JS_fIsNull(.Item("LocationID", i).Value, "")),
                               CStr(Libs.JS_fIsNull(.Item("LotID", i).Value, "")), CStr(Libs.JS_fIsNull(.Item("ItemSeri", i).Value, "")), .Item("InvQty", i).Value, .Item("VolQty", i).Value)
            Next
        End With

        With ItemBal
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = nudiData.Value

            ' Del, Save and then BalCheck run in that order on the SessionID, branch, MRowID and
            ' iData set above, so the check follows the staging of these lines.
            .Del()
            .Save()

            If .BalCheck() = False Then CheckItemBal = False
        End With
    End Function

    ''' <summary>
    ''' Runs first in SaveClick and validates in order: it resets the error list, requires at least
    ''' one line, checks required cells and recalculates quantities, then runs the balance check. A
    ''' False from any step stops the save before anything is written.
    ''' </summary>
    Private Function BefSave() As Boolean
        If BefDetail() = False Then Exit Function
        If dgvDetail.RowCount <= 0 Then
            Libs.JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        ' AcceptChanges marks every remaining line Unchanged and drops deleted ones for good;
        ' SaveDetail then turns each Unchanged row into Added, so the whole current grid is sent,
        ' not just the edited lines.
        _dtD.AcceptChanges()

        If RequiredCell() = False Then Return False
        If CheckItemBal() = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Marks missing or inconsistent cells with ErrorText, makes their columns visible and returns
    ''' False if any rule fails. Every row is checked in full, so all errors show at once. It also
    ''' brings VolQty back in line with InvQty through QtyCalc, which writes grid cells before the
    ''' lines are sent.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        Dim _Grid As Libs.JS_GridX = dgvDetail
        _Grid.ErrorClear()

        For R As Integer = 0 To _Grid.RowCount - 1
            ' Serial-tracked lines need a serial, a quantity of exactly 1 and a quantity equal to
            ' InvQtyIV. Both quantity rules write the same InvQty error text, so the later message
            ' wins when both fail.
            If Libs.JS_fC01(_Grid.Item("IsSeri", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("ItemSeri", R).Value, "").Equals("") Then
                    _Grid.Item("ItemSeri", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("ItemSeri").Visible = True
                    RequiredCell = False
                End If

                If _Grid.Item("InvQty", R).Value <> 1 Then
                    _Grid.Item("InvQty", R).ErrorText = "Sản phẩm quản lý theo số Seri/Imei thì Số lượng luôn bằng 1."
                    _Grid.Columns("InvQty").Visible = True
                    RequiredCell = False
                End If

                If _Grid.Item("InvQty", R).Value <> _Grid.Item("InvQtyIV", R).Value Then
                    _Grid.Item("InvQty", R).ErrorText = "Số lượng xác nhận phải = số lượng nhập xuất."
                    _Grid.Columns("InvQty").Visible = True
                    RequiredCell = False
                End If
            End If

            ' Lot-tracked lines need a LotID; the lot can be picked through the ItemLot cell
            ' (dgvDetail_CellClick).
            If Libs.JS_fC01(_Grid.Item("IsLot", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("LotID", R).Value, "").Equals("") Then
                    _Grid.Item("LotID", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("LotID").Visible = True
                    RequiredCell = False
                End If
            End If

            ' Location-tracked lines need a LocationID.
            If Libs.JS_fC01(_Grid.Item("IsLocation", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("LocationID", R).Value, "").Equals("") Then
                    _Grid.Item("LocationID", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("LocationID").Visible = True
                    RequiredCell = False
                End If
            End If

            If Libs.JS_fC01(_Grid.Item("IsLocation", R).Value) = 1 Then
                If Libs.JS_fIsNull(_Grid.Item("LocationID", R).Value, "").Equals("") Then
                    _Grid.Item("LocationID", R).ErrorText = "Ô này bắt buộc nhập."
                    _Grid.Columns("LocationID").Visible = True
                    RequiredCell = False
                End If
            End If

            ' With matching units, InvQty and VolQty must be equal; a mismatch is resolved by
            ' recalculating VolQty from InvQty, because QtyCalc sets Factor and then VolQty =
            ' InvQty × Factor.
            If _Grid.Item("InvQty", R).Value <> _Grid.Item("VolQty", R).Value AndAlso IsSameUM(R) = True Then QtyCalc("InvQty", R)

            ' With a fixed factor, a gap above 1 unit between InvQty × Factor and VolQty triggers
            ' the same recalculation. For example, InvQty 10, Factor 12 and VolQty 115 differ by
            ' 5, so VolQty becomes the rounded 120, while VolQty 120.5 (a gap of 0.5) is kept.
            If CBool(_Grid.Item("IsFixedFactor", R).Value) AndAlso Libs.JS_fABS((_Grid.Item("InvQty", R).Value * _Grid.Item("Factor", R).Value) - _Grid.Item("VolQty", R).Value) > 1 Then QtyCalc("InvQty", R)

        Next

    End Function

    ''' <summary>
    ''' Asks the server for lines whose confirmed quantity differs from the source voucher, passing
    ''' the same RowID under which SaveDetail staged the lines. Any returned row is listed to the
    ''' user with the message and makes this return True, which stops SaveClick.
    ''' </summary>
    Private Function IsDiffIV() As Boolean
        IsDiffIV = False
        Dim _dt As DataTable
        Dim p(2) As String
        p(0) = "@MRowID"
        p(1) = "@IsImport"
        p(2) = "@SessionID"

        Dim o(2) As Object
        o(0) = lblMRowID.Text
        o(1) = _IsImport
        o(2) = RowID

        _dt = New DataTable
        _dt = Libs.JS_fReturnDataTable("IV_spIEConfirmDetail_Diff", p, o, True)

        If _dt.Rows.Count > 0 Then
            IsDiffIV = True
            Dim _msg As String = "Số lượng xác nhận phải bằng (=) số lượng phiếu nhập."
            Libs.JS_sErrorList(_dt, _msg)
        End If
    End Function

    ''' <summary>
    ''' Each save attempt gets a new RowID, so the balance staging, the staged detail lines, the
    ''' difference check, the location check and the header save all share one fresh session.
    ''' SaveDetail must stage the lines before IsDiffIV and Save are called with that session id.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = Libs.JS_NewID()
        If BefSave() = False Then Exit Sub
        If SaveDetail() = False Then Exit Sub
        If IsDiffIV() = True Then Exit Sub
        If Libs.JS_fCheckLocation(TransID, RowID) = False Then Exit Sub

        ' Status is captured now because LockEdit resets it to 1 or 0 after saving, and the audit
        ' entry needs to know whether this was an add (2) or an edit.
        Dim s As Byte = Status
        If Save() = True Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            Libs.JS_sAuditLog(MenuID, IIf(s = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Writes the header fields from the form controls in one transaction through
    ''' IV_spIEConfirm_Save; the lines are not passed here, only the session id under which
    ''' SaveDetail staged them. Returns True after commit; on any error it rolls back, shows the
    ''' message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim cnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand()
        Dim trans As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            trans = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                ' A CommandTimeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = trans

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "IV_spIEConfirm_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@ConfirmDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@DevNumber", txtDevNumber.Text)
                .Parameters.AddWithValue("@DevName", txtDevName.Text)
                .Parameters.AddWithValue("@DevAddress", txtDevAddress.Text)
                .Parameters.AddWithValue("@DevShipper", txtDevShipper.Text)
                .Parameters.AddWithValue("@DevReceiver", txtDevReceiver.Text)
                .Parameters.AddWithValue("@DevDriver", txtDevDriver.Text)
                .Parameters.AddWithValue("@DevTruck", txtDevTruck.Text)
                .Parameters.AddWithValue("@DevMobile", txtDevMobile.Text)
                .Parameters.AddWithValue("@DevLicense", txtDevLicense.Text)
                .Parameters.AddWithValue("@IsFixedCost", chkIsFixedCost.Checked)
                .Parameters.AddWithValue("@MenuID", MenuID)
                .Parameters.AddWithValue("@CreatorID", Libs.JS_UserID)

                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With

            trans.Commit()
            ' EndEdit commits the pending edit of the bound header row into _dt once the server
            ' has accepted it.
            bds.EndEdit()
            Return True
        Catch ex As Exception
            ' If Open or BeginTransaction failed, trans is still Nothing and Rollback throws; the
            ' inner Catch swallows that, so the original error is the one shown.
            Try
                trans.Rollback()
            Catch ex1 As Exception
            End Try
            Libs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reverts header edits and removes an unsaved added row from _dt, then reloads the lines from
    ''' the server for whichever row is now current.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dt.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Re-applies control states on each mode change; LockEdit sets 0 or 1, AddClick 2 and
    ''' EditClick 3. Above 1 the detail tab is forced and the grid bar enabled, btnAllo is off only
    ''' at 0, and at 3 the document number is locked. btnBC and dgvList follow CloseButton in
    ''' opposite ways.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        _AP = New Libs.JS_APSetup
        dgvList.Enabled = Me.CloseButton
        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = Libs.JS_Grid.EnterModeValue.MoveNext
        btnBC.Enabled = Not Me.CloseButton
        btnAllo.Enabled = IIf(Status = 0, False, True)
        If Status = 3 Then txtDocumentID.Enabled = False
        JS_GridBar1.Enabled = IIf(Status > 1, True, False)

    End Sub

    ''' <summary>
    ''' TransID is passed as the menu id of the print run.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Collects the documents to print into a temporary AP_DocumentList under RowID, runs the print
    ''' menu on that session and deletes the list afterwards. On the detail tab only the open
    ''' document is printed; on the list tab a row is added for each selected cell in the DocumentID
    ''' column, so selecting other columns prints nothing.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim _DL As New ALL.AP_DocumentList
        _DL.SessionID = RowID

        If SuperTabControl1.SelectedTabIndex = 1 Then
            _DL.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") = True Then _DL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If

        _DL.Save()

        Dim _Run As New Libs.JS_MenuRun()
        With _Run
            .MenuID = _PrintID
            .SessionID = _DL.SessionID
            .CanPrt = CanPrt
            .EntryID = lblMRowID.Text
        End With
        CZ.MenuCZ.JS_PrintCZ(_Run)
        _DL.Del()
    End Sub

    ''' <summary>
    ''' Builds an item list from the detail lines, skipping lines with no ItemID. Only item, colour
    ''' and size are kept, with account, store, location and quantities blanked, and the list is
    ''' staged under RowID before printing.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub

        Dim _ItemList As New ALL.AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If Libs.JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") = True Then Continue For
                _ItemList.InvAcctID = ""
                _ItemList.StoreID = ""
                _ItemList.LocationID = ""
                _ItemList.ItemID = .Item("ItemID", i).Value
                _ItemList.ColorID = .Item("ColorID", i).Value
                _ItemList.ItemSize = .Item("ItemSize", i).Value
                _ItemList.InvQty = 0
                _ItemList.VolQty = 0
                _ItemList.RowAdd()
            Next
        End With
        With _ItemList
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .iData = 1

            .Del()
            .Save()

            .Print()
        End With
    End Sub

    ''' <summary>
    ''' Stages every current detail line through IV_spIEConfirmDetailTmp_Save under this save's
    ''' RowID, with the adapter making one procedure call per row. Returns True when done, and False
    ''' (the default) if anything throws, after showing the message.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Try
            ' CommitEdit pushes the cell still being typed into _dtD so that it is included.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For _i As Int32 = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(_i).RowState = DataRowState.Deleted Then Continue For
                ' SetAdded only accepts Unchanged rows; converting them makes the adapter send
                ' them through InsertCommand. iRow records each row's table index as its order,
                ' e.g. 0, 1, 2 for three lines.
                If _dtD.Rows(_i).RowState = DataRowState.Unchanged Then _dtD.Rows(_i).SetAdded()
                _dtD.Rows(_i)("iRow") = _i
                _dtD.Rows(_i).EndEdit()
            Next
            If cnn.State <> ConnectionState.Open Then cnn.Open()

            With da
                .InsertCommand = cmd
                With .InsertCommand
                    .Connection = cnn
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "IV_spIEConfirmDetailTmp_Save"
                    ' Parameters with a source column take their value from each row being sent;
                    ' @IsImport and @SessionID are the same for every row.
                    .Parameters.Add("@IVRowID", SqlDbType.VarChar, 50, "IVRowID")
                    .Parameters.Add("@InvAcctID", SqlDbType.VarChar, 50, "InvAcctID")
                    .Parameters.Add("@ItemID", SqlDbType.VarChar, 50, "ItemID")
                    .Parameters.Add("@ColorID", SqlDbType.VarChar, 50, "ColorID")
                    .Parameters.Add("@ItemSize", SqlDbType.Int, 50, "ItemSize")
                    .Parameters.Add("@StoreID", SqlDbType.VarChar, 50, "StoreID")
                    .Parameters.Add("@LocationID", SqlDbType.VarChar, 50, "LocationID")
                    .Parameters.Add("@LotID", SqlDbType.VarChar, 50, "LotID")
                    .Parameters.Add("@ItemSeri", SqlDbType.VarChar, 50, "ItemSeri")
                    .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                    .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                    .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                    .Parameters.AddWithValue("@IsImport", _IsImport)
                    .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                    .Parameters.AddWithValue("@SessionID", RowID)
                End With
                ' Insert and update share one command, so Added and Modified rows both go to the
                ' same staging procedure.
                .UpdateCommand = .InsertCommand
                Dim dtChanged As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If dtChanged IsNot Nothing Then .Update(dtChanged)
            End With
            Return True
        Catch ex As Exception
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        End Try
    End Function

    ''' <summary>
    ''' Keeps InvQty, Factor and VolQty of one line consistent after _ColName changed. Factor is
    ''' re-fetched from the item's two units when InvQty changed or InvQty is 0. A change to InvQty
    ''' or Factor drives VolQty = InvQty × Factor, rounded for the volume unit: InvQty 3 and Factor
    ''' 12 give VolQty 36.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then .Item("Factor", _iRow).Value = Funs.JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = Funs.JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                ' A VolQty change works backward. With the same units it is copied to InvQty with
                ' Factor 1. With a fixed factor it is divided (VolQty 36 / Factor 12 = 3), or
                ' InvQty becomes 0 when Factor is 0. Otherwise an empty InvQty is derived by
                ' division, and a set InvQty keeps its value while Factor becomes VolQty / InvQty
                ' (30 / 3 = 10).
                Case "VolQty"
                    Dim _IsSameUM As Boolean = IsSameUM(_iRow)
                    If _IsSameUM Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    Else
                        If Funs.JS_fC01(.Item("IsFixedFactor", _iRow).Value) = 1 Then
                            If .Item("Factor", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = 0 _
                            Else .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                        Else
                            If .Item("InvQty", _iRow).Value = 0 Then .Item("InvQty", _iRow).Value = Funs.JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value) _
                            Else .Item("Factor", _iRow).Value = .Item("VolQty", _iRow).Value / .Item("InvQty", _iRow).Value
                        End If
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' In add or edit mode, clicking the ItemLot cell of a lot-tracked line opens the lot picker
    ''' for that item and store on the document date. The chosen LotID and ItemLot are copied into
    ''' the line, and _FormLoading stops a second picker from opening while one is shown.
    ''' </summary>
    Private Sub dgvDetail_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If _FormLoading Then Exit Sub
        With dgvDetail
            Select Case .Columns(e.ColumnIndex).Name
                Case "ItemLot"
                    If .Item("IsLot", e.RowIndex).Value = 0 Then Exit Select
                    _FormLoading = True
                    Using _frmLot As New IM_frmItemLotGet
                    With _frmLot
                        .ObjectID = cmbObjectID.Text
                        .ImpDate = cldDocumentDate.Value
                        .ItemID = dgvDetail.Item("ItemID", e.RowIndex).Value
                        .StoreID = dgvDetail.Item("StoreID", e.RowIndex).Value
                        .MenuAllow = MenuAllow
                        .MenuID = MenuID
                        If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            Dim _drG As DataRow = .RowSelected
                            ' Exit Select leaves the Using block and skips the reset after it, so
                            ' the flag is cleared here first.
                            If _drG Is Nothing Then _FormLoading = False : Exit Select
                            dgvDetail.Item("LotID", e.RowIndex).Value = _drG.Item("LotID")
                            dgvDetail.Item("ItemLot", e.RowIndex).Value = _drG.Item("ItemLot")
                        End If
                    End With
                    End Using
                    _FormLoading = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Entering a LocationID cell reloads that column's choices for the line's StoreID, so the
    ''' drop-down lists the locations of the row's own store.
    ''' </summary>
    Private Sub dgvDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            If Not .Columns(e.ColumnIndex).Name.Equals("LocationID") Then Exit Sub
            Dim _StoreID As String = .Item("StoreID", e.RowIndex).Value
            ComboCF.JS_sCFLocationList(.Columns("LocationID"), _StoreID, True)
        End With
    End Sub

    ''' <summary>
    ''' Recalculates a line when one of its quantity cells changes in add or edit mode.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub

        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _KeyCol As String = .Columns(e.ColumnIndex).Name
            Select Case _KeyCol
                Case "Factor", "InvQty", "VolQty"
                    ' QtyCalc writes the other quantity cells, which raises this event again; the
                    ' flag makes those nested calls return, and Finally clears it even if the
                    ' calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _KeyCol
                            Case "Factor", "InvQty", "VolQty"
                                QtyCalc(_KeyCol, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' True when the line's inventory and volume unit values are equal.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Shows the name held in column 1 of the selected object.
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiData.ValueChanged
        ' Looks up the display name of the numeric value in the system list "iData".
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = Funs.JS_fSystemListGet("iIEStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub cmbTransID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTransID.SelectedIndexChanged
        txtTransName.Text = cmbTransID.ColValue(1)
    End Sub

    Private Sub btnBC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBC.Click
        LoadBC(lblMRowID.Text, cmbTransID.Text)
    End Sub

    ''' <summary>
    ''' Replaces the detail lines with those returned by IV_spIEConfirmDetail_BC for this document,
    ''' import flag and transaction, and shows a wait state meanwhile.
    ''' </summary>
    Private Sub LoadBC(ByVal _MRowID As String, ByVal _TransID As String)
        JS_ActionBar1.Wait(True)
        _dtD = Data.JS_fReturnDataTable("IV_spIEConfirmDetail_BC", {"@MRowID", "@IsImport", "@TransID"}, {_MRowID, _IsImport, _TransID}, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
        JS_ActionBar1.Wait(False)
    End Sub

    ''' <summary>
    ''' Opens the item summary form on _dtD and tells it which column names hold item, name, colour
    ''' and size; on OK the grid's summary is refreshed.
    ''' </summary>
    Private Sub btnAllo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllo.Click
        With New ALL.AP_frmItemSum
            .MenuAllow = MenuAllow
            .ItemID = "ItemID"
            .ItemName = "ItemName"
            .ColorID = "ColorID"
            .ItemSize = "ItemSize"
            .iStatus = 1
            .Data = _dtD
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then dgvDetail.Summary()
        End With
    End Sub

    ''' <summary>
    ''' Sets up the read-only list grid and its default filter, chosen by OpenListID: "01" gives
    ''' today's documents, "02" the current period, and anything else an empty DocumentID.
    ''' </summary>
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                ' Single quotes in PeriodID are doubled so the value stays one SQL literal: P'1
                ' becomes 'P''1'.
                Case "02" : .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The detail grid loads its column layout under MenuID with "D" appended, separate from the
    ''' list grid's layout.
    ''' </summary>
    Private Sub GridDetail()
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of bds. Moving through the list updates them,
    ''' and the lblMRowID binding drives the detail reload in lblMRowID_TextChanged.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldConfirmDate.DataBindings.Add(New Binding("Value", bds, "ConfirmDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbTransID.DataBindings.Add(New Binding("Text", bds, "TransID", True))
        nudiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
        txtDevNumber.DataBindings.Add(New Binding("Text", bds, "DevNumber", True))
        txtDevName.DataBindings.Add(New Binding("Text", bds, "DevName", True))
        txtDevAddress.DataBindings.Add(New Binding("Text", bds, "DevAddress", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", bds, "DevShipper", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", bds, "DevReceiver", True))
        txtDevDriver.DataBindings.Add(New Binding("Text", bds, "DevDriver", True))
        txtDevTruck.DataBindings.Add(New Binding("Text", bds, "DevTruck", True))
        txtDevMobile.DataBindings.Add(New Binding("Text", bds, "DevMobile", True))
        txtDevLicense.DataBindings.Add(New Binding("Text", bds, "DevLicense", True))
        chkIsFixedCost.DataBindings.Add(New Binding("Checked", bds, "IsFixedCost", True))
    End Sub

    ''' <summary>
    ''' Leaves add and edit mode: status 1 when there are rows to browse, 0 when the list is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    ''' <summary>
    ''' On the first activation each tab control is switched to its second tab and back to the
    ''' first, once, guarded by _ControlCreated. When the form is opened by drill-down
    ''' (MenuRun.IsThrilldown) while not editing, the flag is cleared so this runs once. The search
    ''' is then reset, only the requested document is loaded with quotes in its id doubled, and the
    ''' detail tab is shown.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        If Not _ControlCreated Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        If Status > 1 OrElse MenuRun Is Nothing OrElse Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Find(" WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Fills the branch, transaction and object lists, lays out both grids, runs the initial search
    ''' and only then binds the header controls.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPTransList(cmbTransID)
        DataLoad.JS_sObjectList(cmbObjectID, 2, 0)
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        nudiData.Minimum = 0
    End Sub

    ''' <summary>
    ''' In add or edit mode the list tab cannot be selected, because the change is reversed to the
    ''' detail tab. While browsing, opening the detail tab reloads the current document's lines.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' While browsing on the detail tab, each change of current document reloads its lines; during
    ''' add or edit the reload is skipped, so unsaved line edits are kept.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 OrElse SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
End Class
