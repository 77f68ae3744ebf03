' Handles the list tab and toolbar actions of the production-order form. Searching fills a binding
' source that drives the list grid and the action bar, while adding, editing or selecting an entry
' loads its detail tables into the F, S, M and J grids. Status buttons are routed by tag to
' approval, close/open and lock/unlock updates through _Entry. Each of those clicks ends by
' reloading the entry's state with LockEntry. Edit and delete call LockEntry and then LockStatus,
' and either can switch Delete off before the action goes ahead.
Imports Cyvotor.Libs

Partial Public Class PM_frmProductionOrder
    Inherits Cyvotor.Libs.JS_Form

    Private Sub ButtonStatus_Click(sender As Object, e As EventArgs)
        ButtonStatus(sender.Tag)
    End Sub
    ''' <summary>
    ''' The tag carries the action code; a code matching no case does nothing except the closing
    ''' LockEntry call.
    ''' </summary>
    Private Sub ButtonStatus(_btnID As String)
        ' AP and RL pass levels 2 and 1 to MultiApproval. CL/OP and LK/UL call _Entry.Update with
        ' field 2 or 3 and value 1 or 0. Only when the update succeeds is the new flag copied into
        ' the current list row's IsClosed or IsLocked cell, so the grid matches without a new
        ' search.
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False

            ' AT and MSG switch to the detail tab (index 1) and open a modal dialog keyed by
            ' lblMRowID and txtDocumentID, so they act on the entry shown there.
            Case "AT"
                sptList.SelectedTabIndex = 1
                Dim frm As New Cyvotor.ALL.JS_frmFileEmbedList
                With frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                sptList.SelectedTabIndex = 1
                Dim _frm As New Cyvotor.ALL.UT_frmMessage
                With _frm
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        ' Runs after every action so the status, approval level and the Delete/Edit enablement
        ' come from the reloaded entry, not from what the action set.
        LockEntry()
    End Sub
    ''' <summary>
    ''' When _Trans.iAppS is positive, approval goes through the approval-log dialog and _iApp is
    ''' ignored. The dialog starts from the current nudiApp value, and whatever level it ends with
    ''' is written back. Otherwise the level is set directly: AP stores 2, RL stores 1, and nudiApp
    ''' changes only if Update succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim frm As New Cyvotor.ALL.AP_frmApprovedLog
            With frm
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value
                .Amount = 0
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            frm.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then
                nudiApp.Value = _iApp
            End If
        End If
    End Sub


    ''' <summary>
    ''' ActionStatus and MenuAllow are set before EntryLoad. The loaded iStatus, iApp, CanDel and
    ''' CanEdit are then copied onto the controls. EditClick relies on the EditEnable value set
    ''' here.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiStatus.SelectedValue = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
    ''' <summary>
    ''' A first cell greater than 0 from PM_spProductionOrder_Locked shows the alert, disables
    ''' Delete and returns True. An empty result or a value of 0 returns False and leaves Delete as
    ''' it was.
    ''' </summary>
    Private Function LockStatus() As Boolean
        LockStatus = False
        Dim dt As New DataTable
        Dim strKey() As String = {"@MRowID"}
        Dim objValue() As Object = {lblMRowID.Text}
        dt = JS_fReturnDataTable("PM_spProductionOrder_Locked", strKey, objValue, True)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) > 0 Then
                JS_sShowAlert("Lệnh sản xuất này đã có Phiếu xuất NVL/Phiếu nhập kho thành phẩm." & vbCrLf & vbCrLf & _
                              "Anh/Chị KHÔNG THỂ XÓA được, SỬA thì bị HẠN CHẾ 1 số phần chi tiết", "Thông báo")
                JS_ActionBar1.DelEnable = False
                LockStatus = True
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' The advanced-search dialog's SQLWhere is sent to Find as the second filter, next to the
    ''' grid's own filter; a result other than OK leaves the list unchanged.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(sender As Object, e As EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New ALL.JS_frmAdvFind
        With frm
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Call Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' A plain find sends an empty second filter.
    ''' </summary>
    Private Sub dgvList_FindClick(sender As Object, e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(sender As Object, e As EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only right-clicks on real cells open a menu; header clicks have index -1 and exit here, as
    ''' do other mouse buttons.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub

        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub

        Dim strColumnID As String
        strColumnID = dgvList.Columns(e.ColumnIndex).Name

        ' Both columns build the same menu and differ only in ModuleID/MenuID: PM/PM for the
        ' document, DM/OBJ for the object. RowID comes from lblMRowID, but EntryID comes from the
        ' clicked cell, and both dates are the detail document date.
        Select Case strColumnID
            Case "DocumentID", "ObjectID"
                Dim _Menu As New JS_MenuRun
                With _Menu
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList.Item(strColumnID, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With

                Select Case strColumnID
                    Case "DocumentID"
                        With _Menu
                            .ModuleID = "PM"
                            .MenuID = "PM"
                        End With
                    Case "ObjectID"
                        With _Menu
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Call Cyvotor.ALL.MenuAll.JS_MenuFR(_Menu)

        End Select

    End Sub

    ''' <summary>
    ''' When _PM.IsColorPM is on, each painted row takes a colour from its iPMDue value. 1 is light
    ''' green, 2 light pink, 4 light goldenrod yellow, 5 orange red, 8 white smoke and 9 light gray;
    ''' 3 and any other value give white.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        If Not _PM.IsColorPM Then Exit Sub
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Dim Value As Object
            Value = .Item("iPMDue", e.RowIndex).Value
            If Value = 1 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
            ElseIf Value = 2 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
            ElseIf Value = 3 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            ElseIf Value = 4 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            ElseIf Value = 5 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
            ElseIf Value = 8 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
            ElseIf Value = 9 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
            Else
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
        End With
    End Sub

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With
        Dim strKey() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim objValue() As Object = {RowID, _Where1, _Where2, Common.JS_OutputName}
        _dtList = JS_fReturnDataTable("PM_spProductionOrder_Find", strKey, objValue, True)
        bds.DataSource = _dtList

        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim strKey() As String
        Dim objValue() As Object

        strKey = {"@MRowID", "@TransID"}
        objValue = {_MRowID, TransID}
        _dtF = JS_fReturnDataTable("PM_spProductionOrderF_Load", strKey, objValue, True)
        LoadDetailF()
        LoadDetailS()

        strKey = {"@MRowID", "@IsBal"}
        objValue = {_MRowID, 0}
        _dtM = JS_fReturnDataTable("PM_spProductionOrderM_Load", strKey, objValue, True)
        dgvM.DataSource = _dtM
        JS_GridBarM.Data = _dtM

        strKey = {"@MRowID"}
        objValue = {_MRowID}
        _dtJ = JS_fReturnDataTable("PM_spProductionOrderJ_Load", strKey, objValue, True)
        dgvJ.DataSource = _dtJ
        JS_GridBarJ.Data = _dtJ

        _dtF.AcceptChanges()
        LockCell()
        With _Stamp
            .MRowID = lblMRowID.Text
            lblStampID.Text = .StampGet()
        End With
        _IsFChange = False
    End Sub
    Private Sub LoadDetailF()
        JS_GridBarF.Data = _dtF
        ' Rows with iGroup1 = 1 go to dgvF and rows with 2 go to dgvS, yet both grid bars receive
        ' the whole _dtF. AsDataView gives a view over the same table, so edits in either grid
        ' land in _dtF.
        Dim query = From _d In _dtF Where _d!iGroup1 = 1 Select _d
        dgvF.DataSource = query.AsDataView
    End Sub
    Private Sub LoadDetailS()
        JS_GridBarS.Data = _dtF
        Dim query = From _d In _dtF Where _d!iGroup1 = 2 Select _d
        dgvS.DataSource = query.AsDataView
    End Sub
    ''' <summary>
    ''' Each grid is scanned only until the first row whose InvUMID cell is Nothing; later rows keep
    ''' their current read-only settings.
    ''' </summary>
    Private Sub LockCell()
        Dim i As Integer
        With dgvF
            For i = 0 To .RowCount - 1
                If .Item("InvUMID", i).Value Is Nothing Then Exit For
                LockCellF(i)
            Next
        End With

        With dgvS
            For i = 0 To .RowCount - 1
                If .Item("InvUMID", i).Value Is Nothing Then Exit For
                LockCellS(i)
            Next
        End With

        With dgvM
            For i = 0 To .RowCount - 1
                If .Item("InvUMID", i).Value Is Nothing Then Exit For
                LockCellM(i)
            Next
        End With
    End Sub
    ''' <summary>
    ''' With iLock 0, the item, colour and size cells follow the row's own ReadOnly. Any other iLock
    ''' forces them read-only, tags the row "Locked" and turns Delete off. Factor is editable only
    ''' when IsFixedFactor is false and the units differ; for example, InvUMID and VolUMID both "KG"
    ''' lock it.
    ''' </summary>
    Private Sub LockCellF(ByVal _Row As Integer)
        With dgvF
            If .Item("iLock", _Row).Value = 0 Then
                .Item("FItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("FItemID", _Row).ReadOnly = True
                .Item("FColorID", _Row).ReadOnly = True
                .Item("FItemSize", _Row).ReadOnly = True
                .Rows(_Row).Tag = "Locked"

                JS_ActionBar1.DelEnable = False
            End If

            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMF(_Row)

        End With
    End Sub
    ''' <summary>
    ''' Same rules as LockCellF for dgvS, except that a locked row here does not turn Delete off.
    ''' </summary>
    Private Sub LockCellS(ByVal _Row As Integer)
        With dgvS
            If .Item("iLock", _Row).Value = 0 Then
                .Item("FItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("FItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("FItemID", _Row).ReadOnly = True
                .Item("FColorID", _Row).ReadOnly = True
                .Item("FItemSize", _Row).ReadOnly = True
                .Rows(_Row).Tag = "Locked"
            End If

            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMS(_Row)

        End With
    End Sub

    ''' <summary>
    ''' Calls Equals on the InvUMID value, so that value must not be Nothing; LockCell stops before
    ''' such rows.
    ''' </summary>
    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        With dgvF
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function
    Private Function IsSameUMS(ByVal _Row As Integer) As Boolean
        With dgvS
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

    ''' <summary>
    ''' Rows in dgvM have no item lock; only Factor is locked, by the same fixed-factor or same-unit
    ''' rule.
    ''' </summary>
    Private Sub LockCellM(ByVal _Row As Integer)
        With dgvM
            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMM(_Row)
        End With
    End Sub
    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        With dgvM
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function
    ''' <summary>
    ''' JS_fViewIndex maps the new table row to its index in bds, so the position lands on it even
    ''' if the view order differs from the table order. Defaults follow: Status 2, a new ID, today's
    ''' date, the user's branch, status 0, and approval 1 when _Trans.IsApp is set or 2 otherwise. A
    ''' profile is preselected only when exactly one exists.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))

        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblSOID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = Common.JS_BranchID
        cmbiStatus.SelectedValue = 0
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

        cmbProfileID.SelectedIndex = -1
        chkIsAllowLessZero.Checked = False
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' LockEntry refreshes CanDel first, and LockStatus can then switch Delete off again if
    ''' dependent documents exist.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        LockStatus()       'Đã có Phiếu xuất NVL/Phiếu nhập kho thành phẩm, Không thể Xóa
    End Sub

    ''' <summary>
    ''' The document number is read before Del, because Del removes the row and moves the binding
    ''' position.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim strText As String = txtDocumentID.Text
        If Del Then
            JS_sAuditLog(MenuID, "Delete", strText, 0)
            LockEdit()
        End If
    End Sub
    ''' <summary>
    ''' The row is removed at the saved position, and AcceptChanges stops the removal from staying
    ''' pending in _dtList. With 5 rows, deleting index 4 leaves Count 4, so the position moves to
    ''' 3. Deleting index 2 keeps position 2, which now shows the next row.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim Position As Integer = bds.Position
        If JS_fExecuteNonQuery("PM_spProductionOrder_Del", {"@MRowID"}, {lblMRowID.Text}, True) Then
            Del = True
            bds.RemoveAt(Position)
            _dtList.AcceptChanges()
            If Position = bds.Count Then
                bds.Position = Position - 1
            ElseIf Position > 0 Then
                bds.Position = Position
            End If
        End If
    End Function


    ''' <summary>
    ''' Stops when LockEntry leaves EditEnable off; otherwise it sets Status 3, reloads the detail
    ''' and resets approval to 1 or 2 by _Trans.IsApp. The date stays editable only when
    ''' AP_DateLocked.Check returns True; otherwise it is disabled and focus goes to the branch.
    ''' LockStatus runs last so it can still disable Delete.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub

        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)

        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        If Common.AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
        LockStatus()
    End Sub

End Class
