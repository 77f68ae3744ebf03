Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL
Imports Cyvotor.CZ.MenuCZ
Imports System.Data.SqlClient

' Asset adjustment vouchers (FA): list, header and the adjusted cards picked through btnFAB, on the
' pattern of FA_frmLiquidation.
Partial Public Class FA_frmAdjustment
    Inherits Libs.JS_Form

#Region "Form"
    ''' <summary>
    ''' Sets up the read-only document list. SQLNoRow holds the condition for the rows the list
    ''' opens with, and SQLException holds the standing filter that OpenMRowID folds into its own
    ''' WHERE clause.
    ''' </summary>
    Private Sub Grid()
        Dim cls As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' OpenListID "01" opens today's documents and "02" opens the current accounting
            ' period. Any other value falls back to a DocumentID condition. Apostrophes in the
            ' period ID are doubled so the value stays inside the SQL string literal.
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02" : .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' SQLException is reset to empty first, so OpenMRowID can tell whether a standing
            ' filter exists. Only when iPri is above 1 does it become a creator filter on the
            ' current user.
            .SQLException = ""
            If iPri > 1 Then .SQLException = "(G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    ''' <summary>
    ''' The detail grid keeps its own column layout under MenuID plus "D", so it does not share the
    ''' list's layout. It stays editable and moves to the next cell on Enter.
    ''' </summary>
    Private Sub GridDetail()
        Dim cls As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' Only the two offset-account columns get account lists, both with an empty filter.
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("OffFAAcctID"), "", True, True)
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("OffDepAcctID"), "", True, True)
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of bds. Moving to another row changes
    ''' lblMRowID, and its TextChanged handler then refreshes the rights and the detail. Me_Load
    ''' calls Bind after dgvList.Find.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
    End Sub

    ''' <summary>
    ''' Status 1 means there are rows to act on. Status 0 means the list is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    ''' <summary>
    ''' On the first activation only, the tab strip switches to the detail tab and back, so that
    ''' tab's controls are shown once. OpenMRowID runs on every activation.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        If _ControlCreated = False Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Opens one document when the form is reached by drill-down. It does nothing while Status is
    ''' above 1, so an add or edit in progress is not disturbed.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        ' The flag is cleared before searching, so a drill-down opens its document once and later
        ' activations leave the list as it is.
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim strWhere As String = dgvList.SQLException
        ' With an empty SQLException and RowID A1, the clause is " WHERE (G.MRowID='A1')". With
        ' iPri above 1 and user u, it becomes " WHERE (G.CreatorID='u') AND (G.MRowID='A1')".
        If strWhere.Equals("") Then
            strWhere = " WHERE (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        Else
            strWhere = " WHERE " & strWhere & " AND (G.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(strWhere, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' The transaction, entry and stamp helpers are created first because LockEntry, LoadDetail and
    ''' AutoID use them. The combos are filled before the grids and bindings that show their values.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbiData, "iData", "")
        ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        ComboAP.JS_sAPSystemList(cmbiStatus, "iGJStatus", "")
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ' ButtonStatus runs after Bind, so the status button's handlers act on a bound current
        ' row.
        ButtonStatus()
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        If _AP.IsDualBook = False Then cmbiData.LockedEdit = False
    End Sub

    ''' <summary>
    ''' Only Ctrl combinations with the top-row digits are handled. Ctrl+1 cannot return to the list
    ''' while Status is above 1. Ctrl+9 runs the asset picker only when its button is enabled.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.Control = False Then Exit Sub
        Select Case e.KeyCode
            Case Keys.D1
                If Status > 1 Then Exit Sub
                SuperTabControl1.SelectedTabIndex = 0
            Case Keys.D2
                SuperTabControl1.SelectedTabIndex = 1
            Case Keys.D9
                If btnFAB.Enabled Then btnFAB_Click(btnFAB, New EventArgs)
        End Select
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While Status is above 1, the list tab is refused and the detail tab is forced back. The
        ' detail is not reloaded then, so lines being edited are not replaced.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the bound row changes. Rights are rechecked each time, but the detail loads
    ''' only while the detail tab is shown.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' The profile name is always shown. The profile's iData is copied only while Status is
        ' above 1, so browsing does not overwrite the stored value.
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbiData.Text = cmbProfileID.ColValue("iData")
    End Sub

    Private Sub cmbiData_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbiData.SelectedIndexChanged
        ' When no entry matches, the selection falls back to value 1 before the name is read from
        ' column 1.
        If cmbiData.SelectedIndex < 0 Then cmbiData.SelectedValue = 1
        txtiDataName.Text = cmbiData.ColValue(1)
    End Sub

    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub
#End Region

#Region "Entry status"
    ''' <summary>
    ''' Adds the entry-status button to the tab control as an extra tab, backed by _Entry. Both its
    ''' item clicks and its expand changes go to ButtonStatus_Click.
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
    ''' Dispatches on the Tag of the clicked item. AP and RL call Update(1, …) and mirror the new
    ''' value in cmbiApp. CL and OP call Update(2, …), and LK and UL call Update(3, …), writing
    ''' IsClosed or IsLocked into the current list row. The list or combo changes only when Update
    ''' returns True. A Tag that matches no case skips straight to LockEntry.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As EventArgs)
        Select Case sender.Tag
            Case "AP"
                If _Entry.Update(1, 2) Then cmbiApp.SelectedValue = 2
            Case "RL"
                If _Entry.Update(1, 1) Then cmbiApp.SelectedValue = 1
            Case "CL"
                If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            ' The attachment and message dialogs open from the detail tab and use the current
            ' document's MRowID and number.
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                With New JS_frmFileEmbedList
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                With New UT_frmMessage
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        ' Rights and status are reloaded after every action, because each Update can change what
        ' the user may edit or delete.
        LockEntry()
    End Sub

    ''' <summary>
    ''' ActionStatus and MenuAllow are set before EntryLoad, so the CanDel and CanEdit it works out
    ''' reflect the current mode and menu rights. The loaded status and approval values are shown in
    ''' their combos.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiStatus.SelectedValue = .iStatus
            cmbiApp.SelectedValue = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

#Region "List"
    ''' <summary>
    ''' The advanced-search conditions go to Find as the second WHERE part, beside the grid's own
    ''' search bar conditions. The dialog is disposed whichever button closes it.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' A right-click on a DocumentID cell opens the shared drill-down menu at the mouse position.
    ''' EntryID comes from the clicked row. RowID and both dates come from the bound header.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> MouseButtons.Right Then Exit Sub
        If dgvList.Columns(e.ColumnIndex).Name <> "DocumentID" Then Exit Sub
        Dim MI As New JS_MenuRun
        With MI
            .RowID = lblMRowID.Text
            .EntryID = dgvList.Item("DocumentID", e.RowIndex).Value
            .Date1 = cldDocumentDate.Value
            .Date2 = cldDocumentDate.Value
            .CanPrt = CanPrt
            .Position = MousePosition
            .ModuleID = "FA"
            .MenuID = "FA"
        End With
        MenuAll.JS_MenuFR(MI)
    End Sub

    ''' <summary>
    ''' If the branch session cannot be saved, the search stops and the list keeps its previous
    ''' rows. Otherwise both WHERE parts go to the find procedure, and the new table is rebound to
    ''' bds, the action bar and the grid.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("FA_spAdjustment_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"}, {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' The detail is reloaded only when the detail tab is shown.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The grid is detached before the new table is bound. The stamp read here is kept in
    ''' lblStampID, and BefSave later compares it with a fresh stamp to spot saves made by other
    ''' users in the meantime.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("FA_spAdjustmentDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "Action bar"
    ''' <summary>
    ''' Adds an empty row to _dt. JS_fViewIndex turns that row into its index in the bds view, which
    ''' can differ from the table index when the view is sorted or filtered.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status is set before the new MRowID is written, so lblMRowID_TextChanged sees Status
        ' above 1 and skips LockEntry and LoadDetail for the blank row.
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        ' Approval starts at 1 when the transaction's IsApp is set, otherwise at 2. When the
        ' profile list has exactly one entry, it is preselected.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2) : cmbiData.SelectedValue = 1 : cmbiStatus.SelectedValue = 0
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "GJ" : Print("GJ")
        End Select
    End Sub

    ''' <summary>
    ''' Rights are reloaded just before a delete, so the action bar reflects the entry's current
    ''' state.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number and position are read before the row is removed, because the bound
        ' controls move to another row afterwards.
        Dim _DocID As String = txtDocumentID.Text
        Dim _Par(0) As SqlParameter
        _Par(0) = New SqlParameter("@MRowID", lblMRowID.Text)
        Dim _Pos As Integer = bds.Position
        If Not JS_fExecuteNonQuery("FA_spAdjustment_Del", _Par, True) Then Exit Sub
        ' AcceptChanges drops the removed row from _dt instead of leaving it marked Deleted.
        bds.RemoveAt(_Pos) : _dt.AcceptChanges()
        LockEdit()
        ' With 3 rows, deleting position 2 leaves Count 2, so the position moves back to 1.
        ' Deleting position 1 keeps position 1, which is now the next row. Deleting position 0
        ' sets nothing here.
        If _Pos = bds.Count Then
            bds.Position = _Pos - 1
        ElseIf _Pos > 0 Then
            bds.Position = _Pos
        End If
        JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        ' Edit goes ahead only if the freshly loaded rights still allow it.
        LockEntry() : If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit
        LoadDetail(lblMRowID.Text)
        ' When AP_DateLocked.Check returns True the date stays editable and takes focus. Otherwise
        ' the date is disabled and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False : cmbBranchID.Focus()
        End If
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' Or rather than OrElse, so every one of the four controls is checked and all their errors
        ' are marked in one pass.
        If JS_fErrorPro(cmbiData, Status, "") Or JS_fErrorPro(txtMemoVN, Status, "") Or _
           JS_fErrorPro(cmbProfileID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Then Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then Return False
        Return ControlRequire()
    End Function

    ''' <summary>
    ''' A document needs at least one asset line. In Edit mode, a stamp that differs from the one
    ''' read at load means the document was saved elsewhere meanwhile, and the save is refused.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải chọn TSCĐ cần điều chỉnh.", "Thông báo lỗi ...")
            Return False
        End If
        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet(), lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        ' Each save gets a new RowID as its session. SaveDetail writes the lines under it, and
        ' Save passes the same value as @SessionID.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail(RowID) Then Exit Sub
        ' The number is assigned after the lines are stored and checked for duplicates before the
        ' header is written.
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : txtDocumentID.Focus() : Exit Sub
        End If
        ' Status is captured before Save, so the audit log records the mode the save started in.
        ' Status 2 is logged as Add and any other value as Edit.
        Dim _StatusLc As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub

    Private Function Save() As Boolean
        Dim ReturnValue As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim tr As SqlTransaction = Nothing
        Try
            cnn.Open()
            tr = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tr
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spAdjustment_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iData", cmbiData.ColValue(0))
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tr.Commit()
            bds.EndEdit()
            ReturnValue = True
        Catch ex As Exception
            ' The rollback has its own Try because tr is still Nothing when opening the connection
            ' fails.
            Try : tr.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return ReturnValue
    End Function

    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter
        Try
            ' Pending cell edits are committed first so they reach _dtD.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For I As Int32 = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(I).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows are marked Added, so every line still in the table goes through
                ' the insert command, not only the edited ones. iRow records each row's table
                ' position. With rows 0 to 2 and row 1 deleted, rows 0 and 2 are sent with iRow 0
                ' and 2.
                If _dtD.Rows(I).RowState = DataRowState.Unchanged Then _dtD.Rows(I).SetAdded()
                _dtD.Rows(I)("iRow") = I
                _dtD.Rows(I).EndEdit()
            Next
            cnn.Open()
            da.InsertCommand = cmd
            With da.InsertCommand
                .Connection = cnn
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spAdjustmentDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@CardID", SqlDbType.VarChar, 50, "CardID")
                .Parameters.Add("@FAAmt", SqlDbType.Decimal, 20, "FAAmt")
                .Parameters.Add("@DepAmt", SqlDbType.Decimal, 20, "DepAmt")
                .Parameters.Add("@FALife", SqlDbType.Int, 20, "FALife")
                .Parameters.Add("@DepLife", SqlDbType.Int, 20, "DepLife")
                .Parameters.Add("@OffFAAcctID", SqlDbType.VarChar, 20, "OffFAAcctID")
                .Parameters.Add("@OffDepAcctID", SqlDbType.VarChar, 20, "OffDepAcctID")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Modified rows use the same procedure as added ones. GetChanges leaves deleted rows
            ' out.
            da.UpdateCommand = da.InsertCommand
            Dim ds As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If ds IsNot Nothing Then da.Update(ds)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            cnn.Close() : cnn.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges also removes a row added by AddClick that was never saved.
        _dt.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction settings are reloaded on every status change, so the latest
        ' numbering and period settings apply to the next action.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnFAB.Enabled = Not CloseButton
        ' The document-number button follows CanEdit in Status 1, is always on in Status 2, and is
        ' off otherwise.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    Private Sub Print(ByVal _PrintID As String)
        Dim dl As New AP_DocumentList
        dl.SessionID = RowID
        ' From the detail tab only the open document prints. From the list, each selected
        ' DocumentID cell adds its row's MRowID. The list is saved under RowID, printed, then
        ' deleted.
        If SuperTabControl1.SelectedTabIndex = 1 Then
            dl.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Int32 = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then dl.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If
        dl.Save()
        Dim mr As New JS_MenuRun
        With mr
            .ModuleID = "FA"
            .MenuID = _PrintID
            .ReportID = TransID
            .SessionID = dl.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        JS_PrintCZ(mr)
        dl.Del()
    End Sub
#End Region

#Region "Document ID and assets"
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnID.Click
        ' In Status 1, an existing number is changed through a dialog that starts with the current
        ' number as both old and new. In other modes the number is regenerated.
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID
                .TransName = Me.Text
                .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text
                .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    Private Function AutoID() As Boolean
        ' With manual numbering, success depends only on the number field passing its check.
        ' Status 3 keeps the existing number.
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        If Status = 3 Then Return True
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = cmbiData.Text
            .TransID = TransID
            .ObjectID = ""
            .TransDate = cldDocumentDate.Value
            ' The generated number goes into the field, and its AutomaticText goes into Tag, which
            ' Save sends as @AutomaticText. A failure clears both.
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        txtDocumentID.Text = "" : txtDocumentID.Tag = ""
        Return False
    End Function

    Private Sub btnFAB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFAB.Click
        ' The header must pass validation before assets are picked. The picker is limited to the
        ' header's branch, and its RowID is passed to LoadFAB on OK.
        If Not BefDetail() Then Exit Sub
        With New FA_frmLiquidationFAB
            .BranchID = cmbBranchID.Text
            .MenuAllow = MenuAllow
            If .ShowDialog(Me) = DialogResult.OK Then LoadFAB(.RowID)
        End With
    End Sub
#End Region
End Class
