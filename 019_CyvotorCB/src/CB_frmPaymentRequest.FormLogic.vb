Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports System.Data.SqlClient

Partial Public Class CB_frmPaymentRequest
    Inherits JS_Form

    ''' <summary>
    ''' Runs once when the form opens and sets up in a fixed order. It builds the transaction, entry
    ''' and stamp helpers from TransID and fills the lookup combos. It then configures the three
    ''' grids, runs the first list search, binds the header controls to DataBindings and adds the
    ''' status button. The header grids and controls need their columns and lookups in place before
    ''' rows arrive.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The three helpers are shared form state. _Trans supplies IsAuto, IsApp and iAppS. _Entry
        ' holds approval, close and lock state and the edit/delete rights. _Stamp gives the row
        ' stamp that BefSave compares to detect a concurrent change.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbObjectID, 2, 0)
        ' Only payment request types whose iPRType is 2 or 3 are offered.
        ComboCF.JS_sCFPRTypeList(cmbPRTypeID, "(iPRType IN (2,3))", True)
        ComboAP.JS_sAPSystemList(cmbiStatus, "iDPRStatus", "")

        Grid()
        GridDetail()
        GridVAT()
        dgvList.Find()
        Bind()
        ButtonStatus()
        ' The "Copy" key is the tag that JS_ActionBar1_SubItemClick matches to duplicate the
        ' current request.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)

        ' A minimum of 0 keeps the rate and both amounts non-negative through the spinners. The
        ' decimal places come from the setup, so rounding here follows the configured rate,
        ' original and base precisions.
        nudOrglRate.Minimum = 0
        nudOrglRate.DecimalPlaces = _apSetup.DecRate
        nudOrglAmt.Minimum = 0
        nudOrglAmt.DecimalPlaces = _apSetup.DecOrgl
        nudBaseAmt.Minimum = 0
        nudBaseAmt.DecimalPlaces = _apSetup.DecBase
    End Sub

    ''' <summary>
    ''' Ctrl+1 and Ctrl+2 switch the list and entry tabs. Ctrl+3 to Ctrl+6 switch the inner tab
    ''' pairs, and Ctrl+7 opens the debt picker. Ctrl+1 is ignored while Status is above 1, so an
    ''' entry being added or edited cannot be left for the list.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Exit Select
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    SuperTabControl2.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    SuperTabControl2.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    SuperTabControl3.SelectedTabIndex = 0
                Case Keys.D6, Keys.NumPad6
                    SuperTabControl3.SelectedTabIndex = 1
                Case Keys.D7, Keys.NumPad7
                    If btnDebt.Enabled = False Then Exit Select
                    ' Calling the click handler directly means its own object check and
                    ' _FormLoading guard still apply.
                    btnDebt_Click(btnDebt, New System.EventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While Status is above 1, selecting the list tab is undone at once. Reaching the entry tab in
    ''' view mode reloads the detail rows, but not while editing, because that would discard detail
    ''' rows not yet saved.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' lblMRowID is bound to the header MRowID, so its text changes each time the list position
    ''' moves. Rights and approval state are refreshed at every move. The detail rows are fetched
    ''' only when the entry tab is showing; otherwise the tab change loads them later.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        Call LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The status button lives as a tab on the first tab control. Both item clicks and expand
    ''' changes go to one handler that dispatches on the sender's Tag. A Tag that matches no case
    ''' ends in LockEntry only.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    ''' <summary>
    ''' AP and RL route to MultiApproval with 2 and 1. CL/OP and LK/UL write the close or lock flag
    ''' through _Entry.Update with kind 2 or 3 and value 1 or 0. The list row's IsClosed or IsLocked
    ''' column is updated only when the write succeeds, so the list matches without a new search.
    ''' Whatever ran, LockEntry then reloads the rights.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "AP" : Call MultiApproval(2)
            Case "RL" : Call MultiApproval(1)
            ' dgvList.CurrentRow must exist here; the flag is written into the row the user is on.
            Case "CL" : If _Entry.Update(2, 1) = True Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) = True Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) = True Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) = True Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New JS_frmFileEmbedList
                With f
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New UT_frmMessage
                With f
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' When the transaction has approval levels (iAppS above 0), the approval log dialog decides
    ''' the new status. It receives the current status and the base amount, and its returned
    ''' iAppStatus is shown afterwards. Without levels the status is written directly, e.g. RL with
    ''' no levels calls Update(1, 1) and shows 1 only if that succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim f As New AP_frmApprovedLog
            With f
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = cmbiApp.SelectedValue
                .Amount = nudBaseAmt.Value
                .ShowDialog()
                cmbiApp.SelectedValue = .iAppStatus
            End With
            f.Dispose()
        Else
            If _Entry.Update(1, _iApp) = True Then cmbiApp.SelectedValue = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Reloads the entry state for the current MRowID under the form's current status and menu
    ''' rights. It pushes iStatus and iApp into their combos and sets Edit/Delete on the action bar
    ''' from CanEdit and CanDel. EditClick and BefDelClick call it first so their checks use fresh
    ''' state.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Me.Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiStatus.SelectedValue = .iStatus
            cmbiApp.SelectedValue = .iApp
            Me.JS_ActionBar1.DelEnable = .CanDel
            Me.JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

    ''' <summary>
    ''' The advanced search condition is passed as the second filter, alongside the grid's own
    ''' SQLWhere, so both restrict the list.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim f As New JS_frmAdvFind
        With f
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Call Find(dgvList.SQLWhere, f.SQLWhere)
        End With
        f.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right click on a real data cell of the DocumentID or ObjectID column opens a context
    ''' menu; every other click returns early. The menu gets the clicked cell's value as EntryID and
    ''' the document date as both ends of its date range.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then
            Exit Sub
        ElseIf e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        ElseIf e.Button <> Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If

        Select Case dgvList.Columns(e.ColumnIndex).Name
            Case "DocumentID", "ObjectID"
                Dim mnu As New JS_MenuRun
                With mnu
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList(e.ColumnIndex, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                ' A document number opens menus of this module under this form's MenuID; an object
                ' code opens the object menu "OBJ" of module "DM".
                Select Case dgvList.Columns(e.ColumnIndex).Name
                    Case "DocumentID"
                        With mnu
                            .ModuleID = "CB"
                            .MenuID = Me.MenuID
                        End With
                    Case "ObjectID"
                        With mnu
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Call MenuAll.JS_MenuFR(mnu)
        End Select
    End Sub

    ''' <summary>
    ''' Colours each row by its iDRDue code. A null code counts as 0 and, like 3 or any unlisted
    ''' code, gives white. Codes 1, 2, 4, 5, 8 and 9 each get their own colour.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Select Case JS_fIsNull(.Item("iDRDue", e.RowIndex).Value, 0)
                Case 1 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
                Case 2 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
                Case 3 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                Case 4 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                Case 5 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
                Case 8 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
                Case 9 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
                Case Else : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End Select

        End With
    End Sub

    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        Dim s As New JS_Session
        With s
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        ' Names and values are matched by position, so a new parameter must be added to both
        ' arrays at the same index.
        Dim Arr() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim Value() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dataTable = JS_fReturnDataTable("CB_spPRRequest_Find", Arr, Value, True)
        DataBindings.DataSource = _dataTable
        JS_ActionBar1.BindingBar = DataBindings
        dgvList.DataSource = DataBindings
        Call LockEdit()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' One detail table feeds both dgvDetail and dgvVAT, so a change in either grid edits the same
    ''' rows. Each DataSource is cleared before being reassigned so the grid drops its old binding.
    ''' The stamp is read last into lblStampID, and BefSave compares against it in edit mode.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _detailTable = JS_fReturnDataTable("CB_spPRRequestDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _detailTable

        dgvVAT.DataSource = Nothing
        dgvVAT.DataSource = _detailTable
        LockCell()
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub

    ''' <summary>
    ''' A detail row with OrglAmtCB above 0 becomes read-only in both grids, and its RefID cell is
    ''' tagged "T", which makes dgvDetail_CellClick refuse a new debt pick. A row with any RefID is
    ''' read-only in the VAT grid even if it stays editable in the detail grid. Example: OrglAmtCB 0
    ''' and RefID set gives an editable detail row but a locked VAT row. Row i of dgvVAT is assumed
    ''' to be row i of dgvDetail, since both show the same table.
    ''' </summary>
    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If .Item("OrglAmtCB", i).Value > 0 Then
                    .Item("RefID", i).Tag = "T"
                    .Rows(i).ReadOnly = True
                Else
                    .Item("RefID", i).Tag = ""
                    .Rows(i).ReadOnly = False
                End If
                dgvVAT.Rows(i).ReadOnly = .Rows(i).ReadOnly
                If Funs.JS_fIsNull(.Item("RefID", i).Value, "").Equals("") = False Then
                    dgvVAT.Rows(i).ReadOnly = True
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Appends an empty header row and moves the binding to it. JS_fViewIndex finds the row's place
    ''' in the binding's view, which can differ from its table index when the view is sorted or
    ''' filtered. The bound controls then receive defaults: a new MRowID, today's dates, the user's
    ''' branch and status 0.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dataTable.Rows.Add()
        DataBindings.Position = Libs.JS_fViewIndex(DataBindings, _dataTable.Rows(_dataTable.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew

        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldRequestDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbiStatus.SelectedValue = 0
        ' A transaction that needs approval starts a new request at iApp 1; otherwise it starts at
        ' 2.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)

        nudOrglAmt.Value = 0
        nudBaseAmt.Value = 0
        chkIsLocked.Checked = False

        ' When only one profile exists it is chosen automatically.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        ' In this single-line If, SelectAll belongs to the Else branch. It runs only when the
        ' number box is disabled and focus falls on the date.
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Copy fills a new header row with every column of the current row, gives it a new MRowID and
    ''' calls JS_sDataCopy on the detail table keyed by RowID, so the copied detail rows go with the
    ''' new header. It stops when the table is empty or the current row is deleted.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                If _dataTable.Rows.Count <= 0 Then Exit Sub
                If CType(DataBindings.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                Dim dr As DataRow = _dataTable.NewRow
                For i = 0 To _dataTable.Columns.Count - 1
                    dr(i) = CType(DataBindings.Current, DataRowView).Row.Item(i)
                Next
                _dataTable.Rows.Add(dr)
                DataBindings.Position = Libs.JS_fViewIndex(DataBindings, dr)
                JS_ActionBar1.Status = JS_eStatus.AddNew
                txtDocumentID.Focus()

                lblMRowID.Text = JS_NewID()
                JS_sDataCopy(_detailTable, "RowID")
        End Select
    End Sub

    ''' <summary>
    ''' Refreshes the rights just before a delete, so DelEnable reflects the entry's current state
    ''' rather than what was loaded earlier.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        Call LockEntry()
        If JS_ActionBar1.DelEnable = False Then Exit Sub
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number and amount are read before Del, because after the row is removed the bound
        ' controls show a different row.
        Dim _DocumentID As String = txtDocumentID.Text
        Dim _BaseAmt As Decimal = nudBaseAmt.Value
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocumentID, _BaseAmt)
    End Sub

    ''' <summary>
    ''' Deletes the request by MRowID through the stored procedure and, only on success, removes the
    ''' row from the binding. AcceptChanges clears the removed row from pending changes so a later
    ''' Undo's RejectChanges cannot bring it back.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim Arr() As SqlParameter = {New SqlParameter}
        With Arr(0)
            .ParameterName = "@MRowID" : .Value = lblMRowID.Text
        End With
        Dim _DocumentID As String = txtDocumentID.Text

        Dim _Position As Integer = DataBindings.Position
        If JS_fExecuteNonQuery("CB_spPRRequest_Del", Arr, True) = True Then
            Del = True
            DataBindings.RemoveAt(_Position)
            _dataTable.AcceptChanges()
            LockEdit()
            ' Repositions after removal. With 5 rows and row 4 deleted, Count becomes 4, which
            ' equals the old position, so the cursor moves to 3. Deleting row 2 leaves the cursor
            ' on 2, now the next row. Removing the only row makes Count 0 and the position -1.
            If _Position = DataBindings.Count Then
                DataBindings.Position = _Position - 1
            ElseIf _Position > 0 Then
                DataBindings.Position = _Position
            End If
        End If
    End Function

    ''' <summary>
    ''' Edit proceeds only if LockEntry still allows it. It reloads the detail rows and resets iApp
    ''' the same way as Add. When the document date falls in a locked period, focus goes to the date
    ''' and the method stops before disabling it, so the date can still be changed.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit

        LoadDetail(lblMRowID.Text)
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        If Common.AP_DateLocked.Check(cldDocumentDate.Value) = True Then cldDocumentDate.Focus() : Exit Sub

        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub

    Private Function BefDetail() As Boolean
        Common.AP_Err.Clear()
        ' Or rather than OrElse makes every check run, so each failing control gets its own error
        ' mark in one pass and not only the first.
        If JS_fErrorPro(nudOrglRate, Status, "") Or _
            JS_fErrorPro(cmbOrglID, Status, "") Or _
            JS_fErrorPro(txtMemoVN, Status, "") Or _
            JS_fErrorPro(cmbProfileID, Status, "") Or _
            JS_fErrorPro(cmbBranchID, Status, "") Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        ' DateDiff returns the request date minus the document date in days. A document dated the
        ' 10th with a request dated the 9th gives -1 and is rejected.
        If DateDiff(DateInterval.Day, cldDocumentDate.Value, cldRequestDate.Value) < 0 Then
            AP_Err.SetError(cldRequestDate, "Ngày yêu cầu chi tiền phải >= ngày lập đề xuất chi")
            SuperTabControl2.SelectedTabIndex = 0 : Return False
        End If
        If ControlRequire() = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The full save check. Header rules come first, then at least one detail row and the per-row
    ''' checks. The detail BaseAmt total must equal the header base amount. In edit mode the
    ''' record's stamp must not have changed since it was loaded.
    ''' </summary>
    Private Function BefSave() As Boolean
        dgvDetail.GridBottom.ErrorClear()
        Dim iStamp As String

        ' Exit Function here returns the default False.
        If BefDetail() = False Then Exit Function

        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết chứng từ.", "Thông báo lỗi ...")
            Return False
        End If
        If RequiredCell() = False Then Return False
        dgvDetail.GridBottom.ErrorClear()
        dgvDetail.Summary()
        ' Example: a header of 1,000,000 with details of 600,000 and 300,000 sums to 900,000, so
        ' the error is set on the header amount and repeated on the summary row's BaseAmt cell.
        If dgvDetail.SummaryGet("BaseAmt") <> nudBaseAmt.Value Then
            AP_Err.SetError(nudBaseAmt, "Tổng số tiền chi tiết hạch toán phải bằng số tiền phiếu chi")
            dgvDetail.GridBottom.Item("BaseAmt", 0).ErrorText = AP_Err.GetError(nudBaseAmt)
            Return False
        End If

        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            ' A stamp different from the one captured in LoadDetail means the record was saved
            ' elsewhere after this edit began, so saving is refused.
            iStamp = _Stamp.StampGet
            If iStamp.Equals(lblStampID.Text) = False Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                           "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If .Item("BaseAmt", i).Value = 0 AndAlso i = .RowCount - 1 Then
                End If
            Next
        End With

        ' On failure, the tab holding the detail grid is brought forward.
        If RequiredCell = False Then SuperTabControl3.SelectedTabIndex = 0
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new RowID is the session shared by SaveDetail, which stages each detail row with it as
        ' @SessionID, and by Save, which passes it to the header procedure. It must be set before
        ' both run.
        RowID = JS_NewID()

        ' The status is captured first because Save ends in LockEdit, which changes it. The audit
        ' log then needs to know whether this was an add or an edit.
        Dim ilocStatus As Byte = Status
        If BefSave() = False Then Exit Sub

        If SaveDetail() = False Then Exit Sub

        ' Numbering runs after the detail rows are staged. In auto mode it creates the number;
        ' otherwise it only checks that a number was typed.
        If AutoID() = False Then Exit Sub

        ' The number is checked for duplicates within this TransID, with this row's MRowID passed
        ' along.
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) = True Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If

        If Save() = True Then
            JS_sAuditLog(MenuID, IIf(ilocStatus = JS_eStatus.AddNew, "Add", "Edit"), txtDocumentID.Text, nudBaseAmt.Value)
        End If
    End Sub

    Private Function Save() As Boolean
        Save = False
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand

        Dim TRANS As SqlClient.SqlTransaction
        Try
            CNN.Open()
            TRANS = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                ' A CommandTimeout of 0 makes ADO.NET wait for the procedure with no time limit.
                .CommandTimeout = 0
                .Transaction = TRANS

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_spPRRequest_Save"

                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@RequestDate", cldRequestDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)

                .Parameters.AddWithValue("@PRTypeID", cmbPRTypeID.Text)
                .Parameters.AddWithValue("@Payer", txtPayer.Text)
                .Parameters.AddWithValue("@OrglAmt", nudOrglAmt.Value)
                .Parameters.AddWithValue("@BaseAmt", nudBaseAmt.Value)
                .Parameters.AddWithValue("@VoucherNumber", txtVoucherNumber.Text)

                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()

            End With
            TRANS.Commit()

            ' EndEdit pushes the bound controls' values into the current header row once the
            ' database has committed.
            DataBindings.EndEdit()
            Save = True
            ' Reloading the detail also refreshes lblStampID, so a following edit is compared
            ' against the stamp just written.
            LoadDetail(lblMRowID.Text)
            LockEdit()

        Catch ex As Exception
            Try
                TRANS.Rollback()
            Catch exp As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' RejectChanges drops an added header row or restores an edited one from the table's original
    ''' values. The detail grid is refetched from the database and the bar returns to view or empty
    ''' status.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dataTable.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub
    ''' <summary>
    ''' Runs on every status change. It reloads the setup and transaction settings and syncs the
    ''' entry's action status. When Status is above View, it shows the entry tab and fixes the rate
    ''' at 1 for the base currency. It then enables the list or the debt button according to
    ''' CloseButton and sets the number controls.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _apSetup = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > JS_eStatus.View Then
            SuperTabControl1.SelectedTabIndex = 1
            If cmbOrglID.Text.Equals(_apSetup.BaseID) = True Then
                nudOrglRate.Value = 1
                nudOrglRate.Enabled = False
            Else
                nudOrglRate.Enabled = True
            End If
        End If

        dgvList.Enabled = CloseButton
        ' The grids' own new-row line stays off; detail rows are created only by DataAddRow and
        ' LoadDebt.
        dgvDetail.AllowUserToAddRows = False
        dgvVAT.AllowUserToAddRows = False
        btnDebt.Enabled = Not CloseButton

        ' The number button is on in view mode only with edit rights (for renumbering), always on
        ' when adding, and off otherwise.
        btnID.Enabled = IIf(Status = JS_eStatus.View, CanEdit, _
          IIf(Status = JS_eStatus.AddNew, True, False))

        ' The number cannot be typed under auto numbering, nor changed while editing.
        If _Trans.IsAuto = True Then txtDocumentID.Enabled = False
        If Status = JS_eStatus.Edit Then txtDocumentID.Enabled = False

    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' The print runner gets this form's menu as the report, a query over the request table and
        ' a new session id, which the document list below reuses.
        Dim frm As New JS_MenuRun
        With frm
            .ReportID = MenuID
            .ModuleID = "CB"
            .SQL = "SELECT * FROM CB_tblPRRequest"
            .CanPrt = CanPrt
            .MenuID = TransID : .SessionID = JS_NewID()
        End With
        ' The request on screen (the list's current row) goes to its print screen, which reads it under the session.
        Dim _DocList As New ALL.AP_DocumentList With {.SessionID = frm.SessionID}
        _DocList.RowAdd(lblMRowID.Text) : _DocList.Save()
        CZ.MenuCZ.JS_PrintCZ(frm)
        ' The staged document id is removed once the print call returns.
        _DocList.Del()
    End Sub
    ''' <summary>
    ''' Stages the detail rows in a temporary store under the session RowID before the header is
    ''' saved. Every row not deleted is sent: Unchanged rows are marked Added, and iRow is set to
    ''' the row's table index to keep the order. Example: with three rows and the second deleted,
    ''' rows are sent with iRow 0 and 2.
    ''' </summary>
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim CMDInsert As New SqlClient.SqlCommand
        Dim CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlClient.SqlCommand
        Dim DA As New SqlClient.SqlDataAdapter
        Try
            ' Commits a cell still being edited so its value is in the table before the rows are
            ' collected.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For iRow As Integer = 0 To _detailTable.Rows.Count - 1
                If _detailTable.Rows(iRow).RowState = DataRowState.Deleted Then Continue For
                ' SetAdded is only allowed on Unchanged rows. Modified rows keep their state and
                ' reach the update command, which is the same procedure.
                If _detailTable.Rows(iRow).RowState = DataRowState.Unchanged Then _detailTable.Rows(iRow).SetAdded()
                _detailTable.Rows(iRow).Item("iRow") = iRow
                _detailTable.Rows(iRow).EndEdit()
            Next

            If CNN.State <> ConnectionState.Open Then CNN.Open()

            DA.InsertCommand = CMDInsert
            With DA.InsertCommand
                .Connection = CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "CB_spPRRequestDetailTmp_Save"
                ' Each parameter takes its value from the detail column named last, row by row;
                ' only @SessionID is a fixed value.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@DebtID", SqlDbType.VarChar, 50, "DebtID")
                .Parameters.Add("@OrglID", SqlDbType.VarChar, 30, "OrglID")
                .Parameters.Add("@OrglRate", SqlDbType.Decimal, 30, "OrglRate")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                .Parameters.Add("@OrglAmt1", SqlDbType.Decimal, 20, "OrglAmt1")
                .Parameters.Add("@BaseAmt1", SqlDbType.Decimal, 20, "BaseAmt1")
                .Parameters.Add("@OrglAmt2", SqlDbType.Decimal, 20, "OrglAmt2")
                .Parameters.Add("@BaseAmt2", SqlDbType.Decimal, 20, "BaseAmt2")
                .Parameters.Add("@JobID", SqlDbType.VarChar, 20, "JobID")
                .Parameters.Add("@CostID", SqlDbType.VarChar, 20, "CostID")
                .Parameters.Add("@ACode1ID", SqlDbType.VarChar, 20, "ACode1ID")
                .Parameters.Add("@ACode2ID", SqlDbType.VarChar, 20, "ACode2ID")
                .Parameters.Add("@ACode3ID", SqlDbType.VarChar, 20, "ACode3ID")
                .Parameters.Add("@ACode4ID", SqlDbType.VarChar, 20, "ACode4ID")
                .Parameters.Add("@ACode5ID", SqlDbType.VarChar, 20, "ACode5ID")
                .Parameters.Add("@InvSeri", SqlDbType.NVarChar, 250, "InvSeri")
                .Parameters.Add("@InvNo", SqlDbType.NVarChar, 250, "InvNo")
                .Parameters.Add("@InvDate", SqlDbType.DateTime, 250, "InvDate")
                .Parameters.Add("@InvName", SqlDbType.NVarChar, 250, "InvName")
                .Parameters.Add("@InvAddress", SqlDbType.NVarChar, 250, "InvAddress")
                .Parameters.Add("@TaxCode", SqlDbType.NVarChar, 250, "TaxCode")
                .Parameters.Add("@InvRemarks", SqlDbType.NVarChar, 250, "InvRemarks")
                .Parameters.Add("@InvMode", SqlDbType.NVarChar, 250, "InvMode")
                .Parameters.Add("@IsImpInv", SqlDbType.Bit, 250, "IsImpInv")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", RowID)
            End With

            DA.UpdateCommand = DA.InsertCommand

            ' GetChanges returns Nothing when no row is added or modified, and then nothing is
            ' sent though the method still returns True. The adapter works on this copy, so
            ' _detailTable keeps its own row states until the next LoadDetail.
            Dim myDT As DataTable = _detailTable.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not myDT Is Nothing Then DA.Update(myDT)
            SaveDetail = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' In view mode the renumber dialog starts with the current number as both old and new, and an
    ''' accepted new number is written into the bound number box. In any other status the button
    ''' generates a number instead.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = JS_eStatus.View Then
            Dim FRM As New ALL.JS_frmEntryIDChange
            With FRM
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
    ''' Appends a detail row prefilled with the amount still to be allocated. Example: a header base
    ''' of 1,000,000 and details summing to 700,000 gives 300,000. A negative remainder becomes 0.
    ''' The row is in the base currency at rate 1, so original and base amounts are equal.
    ''' </summary>
    Private Sub DataAddRow()
        JS_sDataAddRow(_detailTable)
        Dim mBaseAmt As Decimal = nudBaseAmt.Value - dgvDetail.SummaryGet("BaseAmt")

        If mBaseAmt < 0 Then mBaseAmt = 0
        With _detailTable.Rows(_detailTable.Rows.Count - 1)
            .Item("DebtID") = ""
            .Item("OrglID") = _apSetup.BaseID
            .Item("OrglRate") = 1
            .Item("OrglAmt1") = mBaseAmt
            .Item("BaseAmt1") = mBaseAmt
            .Item("OrglAmt") = mBaseAmt
            .Item("BaseAmt") = mBaseAmt

            ' The job, cost and analysis codes default from the selected profile's columns, and
            ' the invoice party data from the selected object.
            .Item("JobID") = cmbProfileID.ColValue("JobID")
            .Item("CostID") = cmbProfileID.ColValue("CostID")
            .Item("ACode1ID") = cmbProfileID.ColValue("ACode1ID")
            .Item("ACode2ID") = cmbProfileID.ColValue("ACode2ID")
            .Item("ACode3ID") = cmbProfileID.ColValue("ACode3ID")
            .Item("ACode4ID") = cmbProfileID.ColValue("ACode4ID")
            .Item("ACode5ID") = cmbProfileID.ColValue("ACode5ID")

            .Item("InvName") = cmbObjectID.ColValue("ObjectName")
            .Item("InvAddress") = cmbObjectID.ColValue("Address")
            .Item("TaxCode") = cmbObjectID.ColValue("TaxCode")
            .Item("InvSeri") = cmbObjectID.ColValue("InvSeri")
            .Item("Remarks") = txtMemoVN.Text
        End With
    End Sub
    ''' <summary>
    ''' Under manual numbering it returns True only when the typed number passes the required check.
    ''' Under auto numbering an edited entry keeps its number. Otherwise a number is created from
    ''' branch, transaction, object and document date; its text goes to the box and its pattern to
    ''' the Tag read by Save. On failure both are cleared and False is returned.
    ''' </summary>
    Private Function AutoID() As Boolean
        AutoID = True
        If _Trans.IsAuto = False Then Return Not JS_fErrorPro(txtDocumentID, Status, "")

        If Status = JS_eStatus.Edit Then Return True
        Dim cTransRun As New Libs.JS_Automatic
        With cTransRun
            .BranchID = cmbBranchID.Text
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
            .TransDate = cldDocumentDate.Value

            If .CreateID = True Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
            Else
                txtDocumentID.Text = ""
                txtDocumentID.Tag = ""
                Return False
            End If
        End With
    End Function
    ''' <summary>
    ''' VAT is calculated in base currency on BaseAmt1 (IsOrgl False) and written to BaseAmt2.
    ''' BaseAmt2 then converts it back to OrglAmt2 with the row's currency and rate. Only the
    ''' "VATID" column name does anything here.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID"
                    Dim cVATCalc As New Libs.JS_VATCalc
                    cVATCalc.VATID = JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    cVATCalc.AmtCalcVAT = .Item("BaseAmt1", _iRow).Value
                    cVATCalc.IsOrgl = False
                    cVATCalc.Calc()
                    .Item("BaseAmt2", _iRow).Value = cVATCalc.AmtVAT
                    BaseAmt2("BaseAmt2", _iRow)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Converts the part-one original amount to base with the row's currency and rate. It then
    ''' recomputes VAT when the row has a VAT code, so the tax follows the new amount.
    ''' </summary>
    Private Sub OrglAmt1(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            .Item("BaseAmt1", _iRow).Value = JS_fOrgl2Base(.Item("OrglID", _iRow).Value, .Item("OrglAmt1", _iRow).Value, .Item("OrglRate", _iRow).Value)
            If Not JS_fIsNull(.Item("VATID", _iRow).Value, "") = "" Then VATCalc("VATID", _iRow)
        End With
    End Sub
    ''' <summary>
    ''' The reverse of OrglAmt1: a typed base amount sets the original amount, followed by the same
    ''' VAT refresh.
    ''' </summary>
    Private Sub BaseAmt1(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            .Item("OrglAmt1", _iRow).Value = JS_fBase2Orgl(.Item("OrglID", _iRow).Value, .Item("BaseAmt1", _iRow).Value, .Item("OrglRate", _iRow).Value)
            If Not JS_fIsNull(.Item("VATID", _iRow).Value, "") = "" Then VATCalc("VATID", _iRow)
        End With
    End Sub
    ''' <summary>
    ''' The part-two (VAT) pair converts one way or the other without recalculating the tax.
    ''' </summary>
    Private Sub OrglAmt2(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            .Item("BaseAmt2", _iRow).Value = JS_fOrgl2Base(.Item("OrglID", _iRow).Value, .Item("OrglAmt2", _iRow).Value, .Item("OrglRate", _iRow).Value)
        End With
    End Sub
    Private Sub BaseAmt2(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            .Item("OrglAmt2", _iRow).Value = JS_fBase2Orgl(.Item("OrglID", _iRow).Value, .Item("BaseAmt2", _iRow).Value, .Item("OrglRate", _iRow).Value)
        End With
    End Sub

    ''' <summary>
    ''' Sets up the read-only header list. SQLNoRow depends on OpenListID: "01" is today's
    ''' documents, "02" the current period, and anything else matches documents with an empty
    ''' number. SQLException always limits the list to this menu's TransID and, for iPri above 1, to
    ''' the user's own documents. Quotes in the values are doubled.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol("DP", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            Select Case _apSetup.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02" : .SQLNoRow = "(G.PeriodID='" & CStr(_apSetup.PeriodID).Replace("'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            .SQLException = "(G.TransID='" & CStr(MenuID).Replace("'", "''") & "')"
            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & CStr(JS_UserID).Replace("'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        Dim Col As New JS_GridCol("DPD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' Only VAT codes with IsAftVAT 0 and IsOutput 0 are offered on detail rows.
        ComboCF.JS_sCFVATList(dgvDetail.Columns("VATID"), "(IsAftVAT=0) AND (IsOutput=0)", True)
        ComboCF.JS_sCFJobList(dgvDetail.Columns("JobID"), "", True)
        ComboCF.JS_sCFCostList(dgvDetail.Columns("CostID"), "", True)
        ComboCF.JS_sCFACode1List(dgvDetail.Columns("ACode1ID"))
        ComboCF.JS_sCFACode2List(dgvDetail.Columns("ACode2ID"))
        ComboCF.JS_sCFACode3List(dgvDetail.Columns("ACode3ID"))
        ComboCF.JS_sCFACode4List(dgvDetail.Columns("ACode4ID"))
        ComboCF.JS_sCFACode5List(dgvDetail.Columns("ACode5ID"))
    End Sub

    Private Sub GridVAT()
        ' The VAT grid gets its own column set but shows the same table as the detail grid.
        Dim Col As New JS_GridCol("DPV", dgvVAT)
        With dgvVAT
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' Binds each header control to a column of the current DataBindings row with formatting on.
    ''' The lblMRowID binding is what raises lblMRowID_TextChanged on each move, which keeps the
    ''' rights and the detail rows following the list.
    ''' </summary>
    Private Sub Bind()
        lblStampID.DataBindings.Add(New Binding("Text", DataBindings, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", DataBindings, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", DataBindings, "DocumentDate", True))
        cldRequestDate.DataBindings.Add(New Binding("Value", DataBindings, "RequestDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", DataBindings, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", DataBindings, "MemoEG", True))
        txtPayer.DataBindings.Add(New Binding("Text", DataBindings, "Payer", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", DataBindings, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", DataBindings, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", DataBindings, "ObjectID", True))
        cmbPRTypeID.DataBindings.Add(New Binding("Text", DataBindings, "PRTypeID", True))
        cmbiApp.DataBindings.Add(New Binding("Text", DataBindings, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", DataBindings, "iStatus", True))
        cmbOrglID.DataBindings.Add(New Binding("Text", DataBindings, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", DataBindings, "OrglRate", True))
        nudOrglAmt.DataBindings.Add(New Binding("Value", DataBindings, "OrglAmt", True))
        nudBaseAmt.DataBindings.Add(New Binding("Value", DataBindings, "BaseAmt", True))
        txtVoucherNumber.DataBindings.Add(New Binding("Text", DataBindings, "VoucherNumber", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", DataBindings, "IsLocked", True))
        lblMRowID.DataBindings.Add(New Binding("Text", DataBindings, "MRowID", True))
    End Sub

    ''' <summary>
    ''' Status 1 when the list has rows and 0 when it is empty, so the bar's buttons match.
    ''' </summary>
    Private Sub LockEdit()
        If DataBindings.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' The payer is filled from the object's second column only while Status is 2.
        If Status <> 2 Then Exit Sub
        txtPayer.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        ' A picked currency brings its rate of the day (CFF), the base currency its fixed rate 1, as on the cash vouchers.
        If Status <= 1 Then Exit Sub
        nudOrglRate.Value = JS_fIsNull(cmbOrglID.ColValue("ToDayRate"), 0)
        ' A missing rate of the day gives 0, and the base currency then overrides it with 1.
        If cmbOrglID.Text.Equals(_apSetup.BaseID) Then nudOrglRate.Value = 1
        nudOrglRate.Enabled = Not cmbOrglID.Text.Equals(_apSetup.BaseID)
    End Sub

    ''' <summary>
    ''' Shared by the rate and original amount spinners: either change recomputes the header base
    ''' amount. It is skipped at Status 1 or below, so values loaded through the bindings are not
    ''' recalculated.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged, nudOrglAmt.ValueChanged
        If Status <= 1 Then Exit Sub
        nudBaseAmt.Value = JS_fOrgl2Base(cmbOrglID.Text, nudOrglAmt.Value, nudOrglRate.Value)
    End Sub

    ''' <summary>
    ''' Opens the multi-row debt picker for the chosen object and, on OK, loads the picked debts
    ''' using the dialog's RowID as the session. _FormLoading, shared with dgvDetail_CellClick,
    ''' stops a second picker opening while one is already open.
    ''' </summary>
    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        If _FormLoading Then Exit Sub
        If JS_fErrorPro(cmbObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .CBDate = cldDocumentDate.Value
            .DebtAcctID = "%"
            .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = False
            If .ShowDialog(Me) = DialogResult.OK Then LoadDebt(.RowID)
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub

    ''' <summary>
    ''' Fetches the detail rows for the picked debts and merges them into the current detail table.
    ''' Existing rows are kept, and columns the detail table lacks are dropped. If the header
    ''' original amount is still 0, the header takes the detail totals. Setting nudOrglAmt fires
    ''' nudOrglRate_ValueChanged, which recomputes the base amount from the rate while Status is
    ''' above 1.
    ''' </summary>
    Private Sub LoadDebt(ByVal _SessionID As String)
        Dim _dt As DataTable = Data.JS_fReturnDataTable("CB_spPRRequestDetail_DEBT", New String() {"@TransID", "@SessionID"}, New Object() {TransID, _SessionID}, True)
        _detailTable.Merge(_dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable
        dgvVAT.DataSource = _detailTable
        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If
        LockCell()
    End Sub

    ''' <summary>
    ''' Picks one debt for the clicked RefID cell of an editable row. The row needs a chosen object
    ''' and must not be tagged "T" by LockCell. The debt id, reference number and currency are
    ''' copied from the pick.
    ''' </summary>
    Private Sub dgvDetail_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If _FormLoading Then Exit Sub
        If dgvDetail.Columns(e.ColumnIndex).Name <> "RefID" Then Exit Sub
        If JS_fIsNull(dgvDetail.Item("RefID", e.RowIndex).Tag, "").Equals("T") Then Exit Sub
        If JS_fIsNull(cmbObjectID.Text, "").Equals("") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .DebtAcctID = "%"
            .CBDate = cldDocumentDate.Value
            .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = True
            If .ShowDialog(Me) = DialogResult.OK AndAlso .RowSelected IsNot Nothing Then
                Dim _r As DataRow = .RowSelected
                dgvDetail.Item("DebtID", e.RowIndex).Value = _r.Item("DebtID")
                dgvDetail.Item("RefID", e.RowIndex).Value = _r.Item("DocumentID")
                dgvDetail.Item("OrglID", e.RowIndex).Value = _r.Item("OrglID")
                ' _IsCalculating stops CellValueChanged from recalculating while the rate and both
                ' amounts are written together.
                _IsCalculating = True
                dgvDetail.Item("OrglRate", e.RowIndex).Value = _r.Item("OrglRate")
                ' Amounts are copied only for a non-zero base balance, as absolute values.
                ' Balances of -500 and -11,500,000 give OrglAmt1 500 and BaseAmt1 11,500,000.
                ' AmtCalc then sets the row totals.
                If _r.Item("BaseBal") <> 0 Then
                    dgvDetail.Item("OrglAmt1", e.RowIndex).Value = Math.Abs(_r.Item("OrglBal"))
                    dgvDetail.Item("BaseAmt1", e.RowIndex).Value = Math.Abs(_r.Item("BaseBal"))
                End If
                AmtCalc(e.RowIndex)
                _IsCalculating = False
            End If
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub

    ''' <summary>
    ''' Recalculates a row when a rate, amount or VAT cell changes. The helpers write other watched
    ''' cells, so _IsCalculating blocks the re-entrant calls, and Finally clears it even after an
    ''' error. Example: editing OrglAmt1 sets BaseAmt1; with a VAT code it also sets BaseAmt2 and
    ''' OrglAmt2, then the totals.
    ''' </summary>
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        If dgvDetail.CurrentCell Is Nothing Then Exit Sub
        Dim _colName As String = dgvDetail.Columns(e.ColumnIndex).Name
        Select Case _colName
            Case "OrglRate", "OrglAmt1", "BaseAmt1", "OrglAmt2", "BaseAmt2", "VATID"
                If _IsCalculating Then Exit Sub
                _IsCalculating = True
                Try
                Select Case _colName
                    ' A rate change recalculates from the original amount, so the original stays
                    ' fixed and the base amount moves.
                    Case "OrglRate", "OrglAmt1" : OrglAmt1(_colName, e.RowIndex)
                    Case "BaseAmt1" : BaseAmt1(_colName, e.RowIndex)
                    Case "OrglAmt2" : OrglAmt2(_colName, e.RowIndex)
                    Case "BaseAmt2" : BaseAmt2(_colName, e.RowIndex)
                    Case "VATID" : VATCalc(_colName, e.RowIndex)
                End Select
                AmtCalc(e.RowIndex)
                Finally
                    _IsCalculating = False
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Row totals are part one plus part two in each currency, e.g. BaseAmt1 1,000,000 and BaseAmt2
    ''' 100,000 give BaseAmt 1,100,000.
    ''' </summary>
    Private Sub AmtCalc(ByVal _iRow As Integer)
        With dgvDetail
            .Item("OrglAmt", _iRow).Value = .Item("OrglAmt1", _iRow).Value + .Item("OrglAmt2", _iRow).Value
            .Item("BaseAmt", _iRow).Value = .Item("BaseAmt1", _iRow).Value + .Item("BaseAmt2", _iRow).Value
        End With
    End Sub

    ''' <summary>
    ''' After a cell in the last row is validated with a positive BaseAmt1, another row is appended
    ''' for the remaining amount. With the grid's own new-row line off, this is how entry moves on
    ''' to a next row.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If .Item("BaseAmt1", e.RowIndex).Value <= 0 Then Exit Sub
            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' Entering a row whose BaseAmt1 is 0 or less fills it with the header base amount minus the
    ''' freshly summed detail total, floored at 0. For example 1,000,000 less 800,000 gives 200,000.
    ''' BaseAmt1 is called directly because _IsCalculating holds back CellValueChanged.
    ''' </summary>
    Private Sub dgvDetail_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.RowEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        With dgvDetail
            .Summary()
            If .Item("BaseAmt1", e.RowIndex).Value > 0 Then Exit Sub
            Dim _BaseAmt1 As Decimal = nudBaseAmt.Value - .SummaryGet("BaseAmt")
            If _BaseAmt1 < 0 Then _BaseAmt1 = 0
            _IsCalculating = True
            .Item("BaseAmt1", e.RowIndex).Value = _BaseAmt1
            BaseAmt1("BaseAmt1", e.RowIndex)
            AmtCalc(e.RowIndex)
            _IsCalculating = False
        End With
    End Sub

    ''' <summary>
    ''' Clicking an empty detail grid creates its first row, but only once the header passes
    ''' BefDetail, because the defaults come from the header's profile, object and amount.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

    ''' <summary>
    ''' Keyboard focus gets the same first-row behaviour as a click; the row count check keeps
    ''' either path from adding a second row.
    ''' </summary>
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

End Class
