Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.CZ.MenuCZ

' Opening balances of the assets (FB): one voucher per period and branch, with the assets entered
' line by line as on FA_frmNewAsset.
Partial Public Class FA_frmFAMaster

#Region "Form"
    ''' <summary>
    ''' SQLNoRow gets a clause on the current setup period. Quotes are doubled so that an apostrophe
    ''' cannot end the SQL literal early.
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
            .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
            .SQLException = ""
            ' Users with iPri above 1 get an extra clause that limits the list to vouchers they
            ' created themselves.
            If iPri > 1 Then .SQLException = "(G.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    Private Sub GridDetail()
        ' The detail grid's layout is keyed by MenuID plus "D", so it is kept apart from the list
        ' grid's layout.
        Dim cls As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ComboFA.JS_sFAAssetList(CType(dgvDetail.Columns("AssetID"), JS_GridColComboEx), "", True)
        ComboFA.JS_sFAStatusList(CType(dgvDetail.Columns("StatusID"), JS_GridColComboEx))
        ' The three account columns split the chart by prefix. FAAcctID takes accounts starting
        ' with 21 except 214, DepAcctID only 214, and ExpAcctID only 6. So 2111 lands in the first
        ' list, 2141 in the second and 6274 in the third.
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("FAAcctID"), "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')", True, True)
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("DepAcctID"), "(AccountID LIKE '214%')", True, True)
        ComboCF.JS_sCFAccountList(dgvDetail.Columns("ExpAcctID"), "(AccountID LIKE '6%')", True, True)
        ComboAP.JS_sAPDepartmentList(dgvDetail.Columns("DepartmentID"), "", False, True, True)
        ' Only users that are not groups can be picked.
        ComboAP.JS_sAPUserList(dgvDetail.Columns("UserID"), "(IsGroup=0)", True)
    End Sub

    ''' <summary>
    ''' Binds the header controls to the current row of bds. When the position moves, lblMRowID's
    ''' text changes, and its TextChanged handler reloads the entry rights and, on the detail tab,
    ''' the lines.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        cmbPeriodID.DataBindings.Add(New Binding("Text", bds, "PeriodID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbiData.DataBindings.Add(New Binding("Text", bds, "iData", True))
        cmbOffAcctID.DataBindings.Add(New Binding("Text", bds, "OffAcctID", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", bds, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
    End Sub

    Private Sub LockEdit()
        ' The action bar gets status 1 when there are vouchers and 0 when the list is empty.
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    ''' <summary>
    ''' Hands the current status and menu rights to _Entry and loads the voucher by its MRowID. It
    ''' then copies the resulting delete and edit rights to the action bar. It is called before
    ''' delete and edit, so those checks use fresh data.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' _Trans, _Entry and _Stamp must exist before Find and Bind, because those can reach
        ' LoadDetail and LockEntry, which use them.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPPeriodList(cmbPeriodID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbiData, "iData", "")
        ComboCF.JS_sCFAccountList(cmbOffAcctID, "", True, True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True, True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)
        ' The grids are set up first, then Find fills bds, and only after that are the header
        ' controls bound to it.
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ' The sub-menu item tagged GJ is handled in SubItemClick.
        JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        ' The edit lock on cmbiData is cleared only when the setup is not dual-book.
        If _AP.IsDualBook = False Then cmbiData.LockedEdit = False
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        ' While Status is above 1, the list tab cannot stay selected: a switch to tab 0 is turned
        ' back to tab 1.
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            ' Lines are reloaded only while Status is 1 or less, so rows entered in the grid are
            ' not replaced.
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' This fires whenever the binding moves to another voucher and is ignored while Status is
        ' above 1. On the list tab the lines are not fetched; the later switch to the detail tab
        ' loads them.
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub cmbiData_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbiData.SelectedIndexChanged
        ' With no row selected, the value falls back to 1. The name box then shows column 1 of the
        ' selected row.
        If cmbiData.SelectedIndex < 0 Then cmbiData.SelectedValue = 1
        txtiDataName.Text = cmbiData.ColValue(1)
    End Sub
#End Region

#Region "List"
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.AdvMenuClick
        ' The search-bar filter and the dialog's filter go to Find as two separate clauses.
        ' Cancelling the dialog leaves the list as it was.
        With New ALL.JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        ' Switching to tab 1 loads the lines through SelectedTabChanged, when the tab actually
        ' changes.
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Saves a branch session under RowID, then reads the vouchers for that session and both
    ''' filters. If Save12 fails, nothing is queried and the list keeps its old data. The new table
    ''' feeds bds, which drives the action bar, the list grid and the bound header controls.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        With New JS_Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        _dt = JS_fReturnDataTable("FA_spFAMaster_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"}, {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' Lines are fetched only when the detail tab is showing.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Reloads the lines of one voucher and then its stamp, which BefSave later compares with the
    ''' stored stamp to detect a change made elsewhere. Every caller passes lblMRowID.Text, the same
    ''' id used for the stamp.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("FA_spFAMasterDetail_Load", {"@MRowID"}, {_MRowID}, True)
        ' Setting the source to Nothing first makes the grid let go of the previous table before
        ' the new one is attached.
        dgvDetail.DataSource = Nothing : dgvDetail.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "Detail"
    ''' <summary>
    ''' Appends a line and fills it in. The last row of _dtD is taken as the new line. CardID copies
    ''' the row's own RowID, so each new line has its own card. CardNo starts empty, so RequiredCell
    ''' flags it until it is typed. The use date defaults to the voucher date.
    ''' </summary>
    Private Sub DataAddRow()
        JS_sDataAddRow(_dtD)
        With _dtD.Rows(_dtD.Rows.Count - 1)
            .Item("CardID") = .Item("RowID")
            .Item("CardNo") = ""
            .Item("UsedDate") = cldDocumentDate.Value
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' This runs only when Status is above 1, and only for the AssetID and UserID combo
        ' columns.
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            If _ColName <> "AssetID" AndAlso _ColName <> "UserID" Then Exit Sub
            Dim objCbx As JS_GridColComboEx = .Columns(e.ColumnIndex)
            ' A value not found in the combo list (index below 0) copies nothing.
            If objCbx.SelectedIndex < 0 Then Exit Sub
            If _ColName = "AssetID" Then
                ' Picking an asset copies its name, three accounts and life from the combo's
                ' selected row, overwriting what the line held.
                .Item("AssetName", e.RowIndex).Value = objCbx.ColValue("AssetName")
                .Item("FAAcctID", e.RowIndex).Value = objCbx.ColValue("FAAcctID")
                .Item("DepAcctID", e.RowIndex).Value = objCbx.ColValue("DepAcctID")
                .Item("ExpAcctID", e.RowIndex).Value = objCbx.ColValue("ExpAcctID")
                .Item("FALife", e.RowIndex).Value = objCbx.ColValue("FALife")
            Else
                ' Picking a user fills the line's department from that user's record.
                .Item("DepartmentID", e.RowIndex).Value = objCbx.ColValue("DepartmentID")
            End If
        End With
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("AssetID", e.RowIndex).Value, "") = "" Then Exit Sub
        End With
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        ' This acts only on an empty grid while Status is above 1. The header must first pass
        ' BefDetail, so lines cannot be started before the period, offset account, cmbiData, memo
        ' and branch are filled.
        If Status <= 1 OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
#End Region

#Region "Action bar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        ' Shows the detail tab, appends a blank header row to _dt and moves bds onto it. A view
        ' index is looked up because bds positions follow its view order, not the table order.
        SuperTabControl1.SelectedTabIndex = 1
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID()
        ' The defaults are the current setup period, today's date, the user's branch and iData
        ' value 1.
        cmbPeriodID.Text = _AP.PeriodID
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbiData.SelectedValue = 1
        cmbPeriodID.Focus()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SubItemClick
        ' GJ is the sub-menu registered in Me_Load. Print receives that code as the menu id.
        Select Case Sender.Tag
            Case "GJ" : Print("GJ")
        End Select
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Reloads the rights just before a delete, so DelEnable reflects the voucher's current
        ' state.
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The period text is kept for the audit log, because the bound controls change once the
        ' row is removed.
        Dim _DocID As String = cmbPeriodID.Text
        Dim _Par(0) As SqlClient.SqlParameter
        _Par(0) = New SqlClient.SqlParameter("@MRowID", lblMRowID.Text)
        ' The position is taken before the delete. If the procedure fails, nothing in the list
        ' changes.
        Dim _Pos As Integer = bds.Position
        If Not JS_fExecuteNonQuery("FA_spFAMaster_Del", _Par, True) Then Exit Sub
        ' AcceptChanges commits the removal in _dt, so the RejectChanges in UndoClick cannot bring
        ' the row back.
        bds.RemoveAt(_Pos) : _dt.AcceptChanges()
        LockEdit()
        ' Deleting the last row moves to the new last row, and deleting from the middle stays at
        ' the same index, now the next voucher. Example: with 5 vouchers, deleting index 4 leaves
        ' count 4 and position 3; deleting index 2 gives position 2. Deleting the only voucher
        ' gives _Pos 0 equal to count 0, so the position is set to -1.
        If _Pos = bds.Count Then
            bds.Position = _Pos - 1
        ElseIf _Pos > 0 Then
            bds.Position = _Pos
        End If
        JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        ' Rights are reloaded first. When editing is not allowed, the handler stops before the
        ' status changes.
        LockEntry() : If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit
        ' Lines and stamp are reloaded, so the edit starts from the stored data and the stamp
        ' check in BefSave compares against this moment.
        LoadDetail(lblMRowID.Text)
        cmbBranchID.Focus()
    End Sub

    Private Function BefDetail() As Boolean
        ' Because this uses Or rather than OrElse, every JS_fErrorPro runs and all missing fields
        ' are marked at once, not just the first. On a failure the first header tab is shown;
        ' otherwise ControlRequire decides.
        AP_Err.Clear()
        If JS_fErrorPro(cmbPeriodID, Status, "") Or JS_fErrorPro(cmbOffAcctID, Status, "") Or _
           JS_fErrorPro(cmbiData, Status, "") Or JS_fErrorPro(txtMemoVN, Status, "") Or _
           JS_fErrorPro(cmbBranchID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0 : Return False
        End If
        Return ControlRequire()
    End Function

    Private Function RequiredCell() As Boolean
        ' Checks every line, marks each missing cell and returns False if any is missing. A blank
        ' AssetID on a line that is not the last is an error, and that line's other required cells
        ' are still checked.
        RequiredCell = True
        With dgvDetail
            .ErrorClear()
            For RowIndex As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("AssetID", RowIndex).Value, "") = "" Then
                    ' The empty last line is the one DataAddRow keeps ready; it is dropped on save.
                    If RowIndex = .RowCount - 1 Then Continue For
                    .Item("AssetID", RowIndex).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False
                End If
                For Each _Col As String In New String() {"CardNo", "FAAcctID", "DepAcctID", "ExpAcctID", "StatusID"}
                    If JS_fIsNull(.Item(_Col, RowIndex).Value, "") = "" Then
                        .Item(_Col, RowIndex).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False
                    End If
                Next
                ' A null life counts as 0, so it fails the same way a zero or negative life does.
                If JS_fIsNull(.Item("FALife", RowIndex).Value, 0) <= 0 Then
                    .Item("FALife", RowIndex).ErrorText = "Ô này bắt buộc nhập." : RequiredCell = False
                End If
            Next
        End With
    End Function

    Private Function BefSave() As Boolean
        ' The checks run in this order: header, at least one line, required cells, then the stamp
        ' check for edits.
        If Not BefDetail() Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết TSCĐ.", "Thông báo lỗi ...")
            Return False
        End If
        If Not RequiredCell() Then Return False
        ' In edit mode, the stamp stored now must equal the one read by LoadDetail. A difference
        ' means the voucher was saved elsewhere in the meantime, so the save is refused rather
        ' than overwriting that change.
        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            If _Stamp.StampGet() <> lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        ' A new RowID acts as the session id for this save. SaveDetail writes the lines under it
        ' and Save passes it as @SessionID, which links the two calls. The next Find also uses
        ' this RowID.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        ' Lines are written before the header. If they fail, the header is not saved.
        If Not SaveDetail(RowID) Then Exit Sub
        ' Status is copied before Save, so the audit entry uses the status the save started with:
        ' 2 is logged as Add, anything else as Edit.
        Dim _StatusLc As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), cmbPeriodID.Text, 0)
        End If
    End Sub

    Private Function Save() As Boolean
        Dim _Result As Boolean = False
        Dim _CMD As New SqlClient.SqlCommand
        Dim _CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _Tran As SqlClient.SqlTransaction = Nothing
        Try
            _CNN.Open()
            _Tran = _CNN.BeginTransaction("A")
            With _CMD
                .Connection = _CNN : .CommandTimeout = 0 : .Transaction = _Tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spFAMaster_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@PeriodID", cmbPeriodID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@OffAcctID", cmbOffAcctID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iData", cmbiData.ColValue(0))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            _Tran.Commit()
            ' bds.EndEdit runs only after the commit, so a failed save leaves the header row still
            ' in edit.
            bds.EndEdit()
            _Result = True
        Catch ex As Exception
            ' If Open failed, _Tran is still Nothing; the inner Try absorbs the resulting error
            ' from Rollback.
            Try : _Tran.Rollback() : Catch ex1 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _CNN.Close() : _CNN.Dispose() : _CMD.Dispose()
        End Try
        Return _Result
    End Function

    ''' <summary>
    ''' Sends the lines to a temporary table under the given session id, with each line going
    ''' through the same stored procedure.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim _CMD As New SqlClient.SqlCommand
        Dim _CNN As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim _Adp As New SqlClient.SqlDataAdapter
        Try
            ' Commits the cell being typed, so its value reaches _dtD before the rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For r As Integer = 0 To _dtD.Rows.Count - 1
                If _dtD.Rows(r).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged lines are marked Added, so every line that is not deleted is sent, not
                ' only the edited ones.
                If _dtD.Rows(r).RowState = DataRowState.Unchanged Then _dtD.Rows(r).SetAdded()
                ' iRow is the index in _dtD and counts deleted rows too. For example, with row 0
                ' deleted, rows 1 and 2 keep iRow 1 and 2.
                _dtD.Rows(r)("iRow") = r
                _dtD.Rows(r).EndEdit()
            Next
            _CNN.Open()
            _Adp.InsertCommand = _CMD
            With _Adp.InsertCommand
                .Connection = _CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "FA_spFAMasterDetailTmp_Save"
                ' Each parameter maps to the column of the same name, and @SRowID carries the
                ' line's RowID.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                For Each _Col As String In New String() {"AssetID", "CardID", "CardNo", "FAAcctID", "DepAcctID", "ExpAcctID", "StatusID", "DepartmentID", "UserID"}
                    .Parameters.Add("@" & _Col, SqlDbType.VarChar, 50, _Col)
                Next
                .Parameters.Add("@FAAmt", SqlDbType.Decimal, 20, "FAAmt")
                .Parameters.Add("@DepAmt", SqlDbType.Decimal, 20, "DepAmt")
                .Parameters.Add("@FALife", SqlDbType.Int, 20, "FALife")
                .Parameters.Add("@DepLife", SqlDbType.Int, 20, "DepLife")
                .Parameters.Add("@UsedDate", SqlDbType.DateTime, 30, "UsedDate")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Modified rows go through the same procedure as added ones.
            _Adp.UpdateCommand = _Adp.InsertCommand
            ' Only added or modified rows are taken; with none, GetChanges returns Nothing and no
            ' call is made. The update runs on this copy, so the row states in _dtD stay as they
            ' were.
            Dim _Changes As DataTable = _dtD.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _Changes IsNot Nothing Then _Adp.Update(_Changes)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            _CNN.Close() : _CNN.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Restores _dt to its last accepted state, dropping an added or edited header row, and
        ' reloads the lines from the database.
        _dt.RejectChanges()
        LoadDetail(lblMRowID.Text)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction are read again on every status change.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        ' The list is enabled or disabled together with CloseButton.
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        ' The period is locked when Status is 3.
        If Status = 3 Then cmbPeriodID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    Private Sub Print(ByVal _PrintID As String)
        ' Prints through a document list saved under a fresh session id and deleted after
        ' printing. On the detail tab only the current voucher is listed. On the list tab each
        ' selected cell in the PeriodID column adds its row's voucher, so a selection made only in
        ' other columns lists nothing.
        Dim dl As New ALL.AP_DocumentList
        dl.SessionID = JS_NewID()
        If SuperTabControl1.SelectedTabIndex = 1 Then
            dl.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For r As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(r).ColumnIndex).Name.Equals("PeriodID") Then dl.RowAdd(CStr(.Item("MRowID", .SelectedCells(r).RowIndex).Value))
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
End Class
