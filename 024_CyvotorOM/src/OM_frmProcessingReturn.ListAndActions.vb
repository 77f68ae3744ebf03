' Drives a production-finished entry form: the list tab finds and shows entries, the detail tab
' loads and checks finished-product (dgvF) and material (dgvM) rows, and toolbar and status-button
' actions act on the current entry. Status sets the mode; values above 1 keep the user on the
' detail tab. lblMRowID holds the current entry id, and changing it refreshes the lock state and,
' if the detail tab is shown, reloads the detail. LockEntry must run after any status change so
' the delete and edit buttons match the stored entry. BefSave runs the checks in order, ending
' with a stamp comparison that catches edits made by others.
Imports Cyvotor.Libs
Partial Public Class OM_frmProcessingReturn
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Ctrl+digit shortcuts switch tabs or press buttons; Ctrl+1 goes to the list only when not
    ''' adding or editing, and button shortcuts run only while the button is enabled.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1 : If Status <= 1 Then sptList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2 : sptList.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3 : sptCommon.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4 : sptCommon.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5 : sptDetail.SelectedTabIndex = 0
                Case Keys.D6, Keys.NumPad6 : sptDetail.SelectedTabIndex = 1
                Case Keys.D7, Keys.NumPad7 : If btnCalcM.Enabled Then Call btnCalcM_Click(btnCalcM, New System.EventArgs)
                Case Keys.D8, Keys.NumPad8 : If btnPM.Enabled Then Call btnPM_Click(btnPM, New System.EventArgs)
                Case Keys.B : If btnPMID.Enabled Then Call btnPMID_Click(btnPMID, New System.EventArgs)
            End Select
        End If
    End Sub
#Region "Checks whether btndelete and button edit in the toolbar is enabled or not"
    ''' <summary>
    ''' While adding or editing (Status above 1), any move to the list tab is pushed back to the
    ''' detail tab. Entering the detail tab in view mode reloads the current entry's detail.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Each new current row refreshes the lock state, but detail loads only when the detail tab is
    ''' visible, so moving through the list stays cheap.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Return
        LockEntry()
        If sptList.SelectedTabIndex = 0 Then Return
        LoadDetail(lblMRowID.Text)
    End Sub
#End Region
#Region "Status-------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' ItemClick and ExpandChange both go to the same handler. Senders whose Tag matches no case
    ''' still trigger the LockEntry refresh at its end.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    ''' <summary>
    ''' Approve passes level 2 and release passes level 1. Close and lock update fields 2 and 3 and
    ''' change the grid flag only if the update succeeds. Every branch ends in LockEntry so the
    ''' toolbar matches the new state.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "AP" : MultiApproval(2)
            Case "RL" : MultiApproval(1)
            Case "CL" : If _Entry.Update(2, 1) Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT" : sptList.SelectedTabIndex = 1 : With New ALL.JS_frmFileEmbedList : .MenuID = MenuID : .MenuAllow = MenuAllow : .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text : .ShowDialog(Me) : End With
            Case "MSG" : sptList.SelectedTabIndex = 1 : With New ALL.UT_frmMessage : .MenuID = MenuID : .MenuAllow = MenuAllow : .MenuName = Me.Text
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text : .Subject = txtMemoVN.Text : .ShowDialog(Me) : End With
        End Select : LockEntry()
    End Sub

    ''' <summary>
    ''' With multi-level approval (iAppS &gt; 0), the approval-log dialog decides and its returned
    ''' iAppStatus is copied back. Otherwise the requested level is written directly.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            With New ALL.AP_frmApprovedLog
                .TransID = TransID : .MRowID = lblMRowID.Text : .BranchID = cmbBranchID.Text : .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value : .Amount = 0 : .ShowDialog() : nudiApp.Value = .iAppStatus
                .Dispose()
            End With
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Enabled delete and edit start from the entry's own CanDel and CanEdit. Both are then forced
    ''' off when chkIsHadOV is checked or the loaded status is above zero.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry : .ActionStatus = Status : .MenuAllow = MenuAllow : .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus : nudiApp.Value = .iApp : JS_ActionBar1.DelEnable = .CanDel : JS_ActionBar1.EditEnable = .CanEdit
        End With : If chkIsHadOV.Checked = False AndAlso nudiStatus.Value <= 0 Then Exit Sub
        JS_ActionBar1.DelEnable = False : JS_ActionBar1.EditEnable = False
    End Sub
#End Region
#Region "dgvList--------------------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' The grid's own filter and the dialog's filter go to Find as two separate where clauses. Find
    ''' runs only if the dialog returns OK.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New ALL.JS_frmAdvFind
            .SearchID = MenuID : If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Call Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Call Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right-click on a real DocumentID or ObjectID cell opens the jump menu. Both dates
    ''' come from the document date, so the target opens on that single day.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.Button <> Windows.Forms.MouseButtons.Right Then Return
        Dim _ColName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _ColName
            Case "DocumentID", "ObjectID"
                Dim _MenuRun As New JS_MenuRun
                With _MenuRun : .RowID = lblMRowID.Text : .EntryID = dgvList(_ColName, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value : .Date2 = cldDocumentDate.Value : .CanPrt = CanPrt : .Position = MousePosition : End With
                Select Case _ColName
                    Case "DocumentID" : With _MenuRun : .ModuleID = "PM" : .MenuID = "PF" : End With
                    Case "ObjectID" : With _MenuRun : .ModuleID = "DM" : .MenuID = "OBJ" : End With
                End Select : Call ALL.MenuAll.JS_MenuFR(_MenuRun)
        End Select
    End Sub

    ''' <summary>
    ''' Clearing lblMRowID first fires its TextChanged handler before the reload. If saving the
    ''' branch session filter fails, the list is left unchanged.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim _Field(3) As String, _Value(3) As Object
        With New JS_Session
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        _Field(0) = "@SessionID" : _Value(0) = RowID
        _Field(1) = "@Where1" : _Value(1) = _Where1
        _Field(2) = "@Where2" : _Value(2) = _Where2
        _Field(3) = "@OutputName" : _Value(3) = JS_OutputName
        _dtList = JS_fReturnDataTable("PM_spProductionFinished_Find", _Field, _Value, True)

        bds.DataSource = _dtList : JS_ActionBar1.BindingBar = bds
        ' Setting DataSource to Nothing first makes the grid rebind even when bds is already its
        ' source.
        dgvList.DataSource = Nothing : dgvList.DataSource = bds
        LockEdit()
    End Sub
#End Region
#Region "dgvF---------------------------------------------------------------------------------------"
    ''' <summary>
    ''' Both detail grids are unbound and then rebound to the new tables. The stamp is read here so
    ''' BefSave can later tell if the entry changed since this load. _IsFChange is cleared because
    ''' the grids now match the stored data.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtF = JS_fReturnDataTable("PM_spProductionFinishedF_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvF.DataSource = Nothing : dgvF.DataSource = _dtF

        _dtM = JS_fReturnDataTable("PM_spProductionFinishedM_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvM.DataSource = Nothing : dgvM.DataSource = _dtM

        _Stamp.MRowID = lblMRowID.Text : lblStampID.Text = _Stamp.StampGet
        LockCell() : _IsFChange = False
    End Sub

    Private Sub LockCell()
        For i As Integer = 0 To dgvF.RowCount - 1 : LockCellF(i) : Next
        For i As Integer = 0 To dgvM.RowCount - 1 : LockCellM(i) : Next
    End Sub

    Private Sub LockCellF(ByVal _Row As Integer)
        ' Factor stays editable only when it is not fixed and the inventory and volume units
        ' differ. For example, units KG and KG lock it even when IsFixedFactor is False.
        With dgvF : .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMF(_Row) : End With
    End Sub

    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        With dgvF : Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value) : End With
    End Function

    Private Sub LockCellM(ByVal _Row As Integer)
        With dgvM : .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMM(_Row) : End With
    End Sub

    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        With dgvM : Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value) : End With
    End Function
#End Region
#Region "JS_ActionBar1--------------------------------------------------------------------------------------"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' The new row is found through JS_fViewIndex because in a sorted or filtered view its
        ' position can differ from its index in the table. Setting lblMRowID to a new id fires its
        ' TextChanged handler.
        _dtList.Rows.Add() : bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1)) : lblMRowID.Text = JS_NewID() : lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today : cldInvDate.Value = Today : nudInvValue.Value = 0
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1 : nudiStatus.Value = 0
        chkIsHadOV.Checked = False : chkIsFixedCostF.Checked = False : chkIsFixedCostM.Checked = False
        ' Entries whose transaction needs approval start at level 1; others start at 2.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        JS_ActionBar1.Status = 2
        ' A profile is picked only when exactly one exists. Otherwise the user must choose.
        cmbProfileID.SelectedIndex = -1 : If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        ' In this single-line If, the Else part covers both statements after it, so SelectAll runs
        ' only when txtDocumentID is disabled.
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document id is read before deleting because removing the row moves the binding and
        ' the textbox would then show another entry.
        Dim _DocumentID As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocumentID, 0)
    End Sub

    ''' <summary>
    ''' The position is kept before RemoveAt to pick the next row. With 5 rows, deleting position 4
    ''' leaves a count of 4, so position moves to 3. Deleting position 2 keeps position 2, which now
    ''' holds the next row. Deleting the only row leaves nothing selected.
    ''' </summary>
    Private Function Del() As Boolean
        Dim _Del As Boolean = False
        Dim _Parameter(0) As SqlClient.SqlParameter
        _Parameter(0) = New SqlClient.SqlParameter : With _Parameter(0) : .ParameterName = "@MRowID" : .Value = lblMRowID.Text : End With
        Dim _Position As Integer = bds.Position
        If JS_fExecuteNonQuery("PM_spProductionFinished_Del", _Parameter, True) Then
            _Del = True : bds.RemoveAt(_Position) : _dtList.AcceptChanges() : LockEdit()
            If _Position = bds.Count Then
                bds.Position = _Position - 1
            ElseIf _Position > 0 Then
                bds.Position = _Position
            End If
        End If
        Return _Del
    End Function

    ''' <summary>
    ''' Editing is refused when the refreshed entry does not allow it. Reloading detail also
    ''' refreshes the stamp that the save compares against.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1 : LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        ' When the date-lock check returns True, focus goes to the date and the date stays
        ' editable. Otherwise the date is disabled for the rest of the edit.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then cldDocumentDate.Focus() : Exit Sub
        cldDocumentDate.Enabled = False : cmbBranchID.Focus()
    End Sub
#End Region
#Region "BefSave-------------------------------------------------------------------------------------"
    Private Function BefDetail() As Boolean
        ' Or, unlike OrElse, runs every JS_fErrorPro call, so all five missing fields are flagged
        ' at once, not just the first.
        AP_Err.Clear()
        '======Tab Common=============================================================================
        If JS_fErrorPro(txtMemoVN, Status, "") _
        Or JS_fErrorPro(cmbObjectID, Status, "") _
        Or JS_fErrorPro(cmbProfileID, Status, "") _
        Or JS_fErrorPro(cmbBranchID, Status, "") _
        Or JS_fErrorPro(cmbDebtAcctID, Status, "") _
        Then sptCommon.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then sptCommon.SelectedTabIndex = 0 : Return False
        If JS_fErrorPro(cmbVATAcctID, Status, "") Then sptCommon.SelectedTabIndex = 2 : Return False
        If Not ControlRequire() Then Return False
        Return True
    End Function

    Private Function BefSave() As Boolean
        ' Exit Function returns the default False, so a failed header check blocks the save.
        If Not BefDetail() Then Exit Function
        _dtF.AcceptChanges() : _dtM.AcceptChanges()
        ' At least one product row is required.
        If dgvF.RowCount <= 0 Then JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...") : sptDetail.SelectedTabIndex = 0 : Return False
#Region " Check CellF Check "
        ' If the product rows changed after materials were calculated, saving is blocked until the
        ' material quantities are recalculated.
        If _IsFChange Then JS_sErrShow("Dữ liệu phần sản phẩm yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng NVL cần sử dụng tương ứng lượng sản phẩm nhập kho.", "Thông báo lỗi ...") : sptDetail.SelectedTabIndex = 1 : Return False
        If Not RequiredCellF() Then Return False
        If Not JS_fCheckStoreAllow(dgvF, "StoreID") Then sptDetail.SelectedTabIndex = 0 : Return False
#End Region

#Region " Check CellM Check "
        If Not RequiredCellM() Then Return False
        If Not JS_fCheckStoreAllow(dgvM, "StoreID") Then sptDetail.SelectedTabIndex = 1 : Return False
        If Not RequiredSub() Then Return False
        If IsNoneMaterial() Then sptDetail.SelectedTabIndex = 0 : Return False
#End Region
        ' Only edits (Status 3) compare the stamp. A different stamp means someone else saved the
        ' entry after LoadDetail, so this save is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text : Dim _StampID = _Stamp.StampGet()
            If Not (String.Compare(_StampID, lblStampID.Text) = 0) Then JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                               "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...") : Return False
        End If : Return True
    End Function
#End Region
End Class
