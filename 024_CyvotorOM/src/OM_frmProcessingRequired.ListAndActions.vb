' Supports the list-and-detail form for production-required documents: searching into a bound
' list, colouring and right-clicking list rows, loading and locking detail rows, adding, editing
' and deleting documents, and checking them before save. Find fills _dtList through a stored
' procedure and binds it through bds to dgvList and the action bar. The current document's row ID
' in lblMRowID then drives LockEntry, LoadDetail, Del and the status buttons. _Entry holds the
' loaded entry's state and permissions. LoadDetail records a stamp in lblStampID that BefSave
' later compares when Status is 3, so detail must be loaded before an edit is saved.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Partial Public Class OM_frmProcessingRequired
    Inherits JS_Form

#Region "Declare Variables"

#End Region

#Region "0. Common ..."
    ''' <summary>
    ''' Dispatches a status button by its code. The code pairs Update(2, …) with the IsClosed column
    ''' and Update(3, …) with IsLocked, and changes the grid cell only when Update returns True, so
    ''' the list shows the stored value.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP" 'Phê duyệt
                MultiApproval(2)
            Case "RL" 'Không phê duyệt
                MultiApproval(1)
            Case "CL" 'Đóng - không cho phép sửa
                Dim B As Boolean = _Entry.Update(2, 1)
                If B Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" 'Mở
                Dim B As Boolean = _Entry.Update(2, 0)
                If B Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" 'Khóa - không cho phép xóa
                Dim B As Boolean = _Entry.Update(3, 1)
                If B Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" 'Mở
                Dim B As Boolean = _Entry.Update(3, 0)
                If B Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT" 'Tập tin đính kèm ...
                ' Switches to the tab at index 1 before opening the modal dialog, so the dialog
                ' opens over the current document's page.
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New JS_frmFileEmbedList
                With f
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG" 'Hệ thống nội bộ - Bình luận, chia sẽ ...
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
        ' Runs after every code, including unmatched ones, so the status, approval and edit/delete
        ' permissions are reloaded from the stored entry.
        LockEntry()
    End Sub

    ''' <summary>
    ''' _iApp is 2 for approve and 1 for reject, as ButtonStatus passes them. When the transaction
    ''' has approval steps (iAppS &gt; 0), _iApp is ignored and the approval-log dialog decides.
    ''' Otherwise the value is written with Update(1, _iApp) and shown only if that write succeeds.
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
                .Amount = Decimal.Zero
                .ShowDialog()
                ' Reads back the status chosen in the dialog after it closes and before it is
                ' disposed.
                cmbiApp.SelectedValue = .iAppStatus
            End With
            f.Dispose()
        Else
            Dim B As Boolean = _Entry.Update(1, _iApp)
            If B Then cmbiApp.SelectedValue = _iApp
        End If
    End Sub
#End Region

#Region "1. Form ..."
    ''' <summary>
    ''' Reloads the entry for the current row ID under the current Status and MenuAllow, then copies
    ''' its status, approval state and delete/edit rights onto the form.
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
        ' Any non-zero status disables the three buttons. Nothing here enables them again.
        If Funs.JS_fIsNull(cmbiStatus.Text, 0) > 0 Then
            btnPPID.Enabled = False : btnSOID.Enabled = False : btnSMP.Enabled = False
        End If
    End Sub
#End Region

#Region "2. Grid ..."
    ''' <summary>
    ''' Combines the grid's current filter with the one built in the advanced-find dialog, and only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim f As New JS_frmAdvFind()
        With f
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        f.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Acts only on a right-click over a real cell, not on headers. A DocumentID cell opens the PM
    ''' menu and an ObjectID cell opens the DM/OBJ menu. Each passes the cell value and uses the
    ''' document date as both ends of the date range. Clicks on other columns do nothing.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If Not e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If

        Dim _FName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _FName
            Case "DocumentID", "ObjectID"
                Dim f As New JS_MenuRun
                With f
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList.Item(_FName, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case _FName
                    Case "DocumentID"
                        With f
                            .ModuleID = "PM"
                            .MenuID = "PM"
                        End With
                    Case "ObjectID"
                        With f
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                MenuAll.JS_MenuFR(f)
        End Select
    End Sub

    ''' <summary>
    ''' Colours each row by its iMQDue value, and only when IsColorOM is set. For example, a row
    ''' with iMQDue = 5 paints OrangeRed. Values 6, 7, any other value, and 3 itself all fall to
    ''' White.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        If Not _PM.IsColorOM Then Exit Sub
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Select Case .Item("iMQDue", e.RowIndex).Value
                Case 1 'Don hang - Màu rất hay sử dụng, chuyên biệt
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
                Case 2 'Don hang - Màu rất hay sử dụng, chuyên biệt
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
                Case 3 'Don hang XK
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                Case 4 'Don hang XK
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                Case 5 'Don hang NB trong kho
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
                Case 8 'Don hang NB thiếu
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
                Case 9 'Don hang chot xuat
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray

                Case Else
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clears the current row ID, then saves a branch session filter with code "%" under RowID. If
    ''' Save12 fails, the list is not reloaded. Otherwise the stored procedure receives the session
    ''' ID and both where clauses, and the result is rebound to bds, the grid and the action bar.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        lblMRowID.Text = ""
        Dim s As New JS_Session
        With s
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        Dim _sParam() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _oParam() As Object = {RowID, _Where1, _Where2, Common.JS_OutputName}
        _dtList = Data.JS_fReturnDataTable("PM_spProductionRequired_Find", _sParam, _oParam, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

#End Region

#Region "3. dgvF ..."
    ''' <summary>
    ''' Loads the detail rows for the given header into dgvF and the grid bar. The stamp is taken
    ''' for lblMRowID.Text rather than the parameter, and every caller passes that same value. The
    ''' stamp kept in lblStampID is what BefSave compares during an edit.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtF = Data.JS_fReturnDataTable("PM_spProductionRequiredF_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvF.DataSource = _dtF
        JS_GridBar1.Data = _dtF
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        LockCell()
    End Sub

    Private Sub LockCell()
        With dgvF
            ' Applies the per-row lock rules to every detail row after each load.
            For j As Integer = 0 To .RowCount - 1
                LockCellF(j)
            Next
        End With
    End Sub

    ''' <summary>
    ''' When iLock is 0, the item, colour and size cells follow the row's own ReadOnly flag. Any
    ''' other value locks them.
    ''' </summary>
    Private Sub LockCellF(ByVal _Row As Integer)
        With dgvF
            If .Item("iLock", _Row).Value = 0 Then
                .Item("FItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
            Else
                .Item("FItemID", _Row).ReadOnly = True
                .Item("FColorID", _Row).ReadOnly = True
                .Item("FItemSize", _Row).ReadOnly = True
            End If

            ' Factor is editable only when IsFixedFactor is false and the two units differ. If
            ' both unit cells hold equal values, Factor stays read-only whatever IsFixedFactor
            ' holds.
            .Item("Factor", _Row).ReadOnly = If(Not (Not .Item("IsFixedFactor", _Row).Value AndAlso Not IsSameUMF(_Row)), True, False)
        End With
    End Sub

    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        With dgvF
            ' Compares the inventory and volume unit cells with Equals on their values.
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function
#End Region

#Region "4. DataBar ..."
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Adds a blank row and moves the binding position to it, so the form shows the new
        ' document.
        _dtList.Rows.Add()
        ' The binding moves to the new row to show it.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        ' Status 2 marks adding. The new document gets a fresh ID, today's date and the session's
        ' branch.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = Funs.JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = Common.JS_BranchID

        cmbiStatus.SelectedValue = 0
        ' Starts approval at 1 when the transaction requires approval, and at 2 otherwise. These
        ' are the same values MultiApproval uses for reject and approve.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        ' Clears the profile and auto-selects it only when there is exactly one choice.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' Loads detail for the new ID, so dgvF and the stamp refer to the new document.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Refreshes the entry before the delete runs, so DelEnable reflects the stored state.
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Captured before Del so the audit log records the value shown before the row is removed
        ' and the position moves.
        Dim _DocumentID As String = txtDocumentID.Text
        If Del() Then Subs.JS_sAuditLog(MenuID, "Delete", _DocumentID, Decimal.Zero)
    End Sub

    Private Function Del() As Boolean
        Del = False
        Dim _sp As String = "PM_spProductionRequired_Del"
        Dim _arrSQLPara(0) As SqlClient.SqlParameter
        _arrSQLPara(0) = New SqlClient.SqlParameter
        _arrSQLPara(0).ParameterName = "@MRowID"
        _arrSQLPara(0).Value = lblMRowID.Text
        ' The position is saved before deletion. If the last row was deleted, the position steps
        ' back one: with 5 rows, deleting at 4 leaves a count of 4, so the position becomes 3.
        ' Otherwise the same index is kept, which now holds the next row: deleting at 2 of 5 stays
        ' at 2. Position 0 is left to the binding source.
        Dim _Position As Integer = bds.Position
        If Data.JS_fExecuteNonQuery(_sp, _arrSQLPara, True) Then
            Del = True
            bds.RemoveAt(_Position)
            _dtList.AcceptChanges()
            LockEdit()
            If _Position = bds.Count Then
                bds.Position = _Position - 1
            ElseIf _Position > 0 Then
                bds.Position = _Position
            End If
        End If
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Refreshes the entry first and stops if editing is not allowed. Status 3 marks editing,
        ' and the detail reload re-captures the stamp BefSave checks.
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)

        ' When the date check returns True, the date stays editable and takes focus. Otherwise the
        ' date is disabled and focus moves to the branch.
        If Common.AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub
#End Region

#Region "5. Save ..."
    ''' <summary>
    ''' Before save Summary and Detail
    ''' </summary>
    Private Function BefDetail() As Boolean
        Common.AP_Err.Clear()
        ' Uses Or rather than OrElse, so all four controls are checked even after the first error.
        If Funs.JS_fErrorPro(txtMemoVN, Status, "") _
            Or Funs.JS_fErrorPro(cmbObjectID, Status, "") _
            Or Funs.JS_fErrorPro(cmbProfileID, Status, "") _
            Or Funs.JS_fErrorPro(cmbBranchID, Status, "") _
            Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If

        'Ngay ket chuyen
        If Not Funs.JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        'Check dong control Require
        If Not ControlRequire() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Before save Detail - dgvF
    ''' </summary>
    Private Function BefSave() As Boolean
        ' Header checks run before any detail check.
        If Not BefDetail() Then Return False
        ' Commits pending detail edits before rows are counted and checked.
        _dtF.AcceptChanges()
        If dgvF.RowCount <= 0 Then
            Subs.JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 0
            Return False
        ElseIf Not RequiredCellF() Then
            Return False
        ElseIf Not Funs.JS_fCheckStoreAllow(dgvF, "StoreID") Then
            Return False
        Else
            ' Only when editing: a stamp that differs from the one read at load means the document
            ' changed since it was opened, so the save is refused.
            If Status = 3 Then
                _Stamp.MRowID = lblMRowID.Text
                Dim _xStampID As String = _Stamp.StampGet
                If Not (String.Compare(_xStampID, lblStampID.Text) = 0) Then
                    Subs.JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                    Return False
                End If
            End If
            Return True
        End If
    End Function
#End Region

End Class
