' Runs the list, status and toolbar side of the purchase-order form. On load it fills the lookup
' combos, builds both grids, runs a first search and adds the status, copy and email menus. The
' header list (dgvList over bds and _dt) and the detail grid (_dtD) are tied together by
' lblMRowID: when that label changes, the entry's status and permissions reload, and so do its
' detail lines if the second list tab is open. While Status is above 1, the search tab is blocked
' and detail reloads are skipped. Each status action writes a flag through _Entry and then calls
' LockEntry so the counters and action-bar permissions match the stored entry.
#Region " Using "

Imports Cyvotor.Libs
Imports Cyvotor.ALL

#End Region

Partial Public Class PI_frmPurchasingOrder : Inherits JS_Form

#Region " [Event Me] "

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These helper objects must exist before ButtonStatus, LockEntry and LoadDetail run,
        ' because ButtonStatus passes _Entry to the status button and LoadDetail uses _Stamp.
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbVenObjectID, 0, 2)
        DataLoad.JS_sObjectList(cmbInvObjectID, 0, 2)
        DataLoad.JS_sObjectList(cmbBuymanID, 0, 3)
        ComboCF.JS_sCFPaymentList(cmbPaymentID, "", True)
        ComboCF.JS_sCFNationList(cmbDevNationID, "", True)
        ' Both grids are built before the first search binds data to them. The Copy and Email tags
        ' added below are the values that JS_ActionBar1_SubItemClick switches on.
        Grid()
        Me.GridDetail()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", 131155)
        JS_ActionBar1.SubMenuAdd("Print", "Thiết lập gửi mail", "Email", 131149) ' CTRL+M - sysKey = 131149
        ButtonStatus()
        ' A minimum of 0 keeps the 0 that AddClick assigns to nudiPOType within range.
        nudiPOType.Minimum = 0
        '-----------------------
        Dim aAS As New AP_clsConfig
        ' Each source button is shown only when the config enables its module. btnPR and btnPRID
        ' both follow the PR setting. The keyboard shortcuts check Visible, so hidden buttons'
        ' shortcuts do nothing.
        btnSOID.Visible = aAS.IsVisible("SO")
        btnPBID.Visible = aAS.IsVisible("PB")
        btnPQ.Visible = aAS.IsVisible("PQ")
        btnPR.Visible = aAS.IsVisible("PR")
        btnPRID.Visible = aAS.IsVisible("PR")
        btnSMP.Visible = aAS.IsVisible("SMP")
    End Sub
#End Region

#Region " [Event KeyPress Shortcut] "

    ''' <summary>
    ''' Handles Ctrl+digit keys (main row or keypad) and a few Ctrl+letter keys. These switch tabs
    ''' or run the same handlers as the source buttons.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1 ''#Tìm:
                    ' The search tab cannot be reached while an entry is being added or edited.
                    If Status > 1 Then Return
                    tabList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2 ''#Bảng kê:
                    tabList.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3 ''#Điều chỉnh:
                    tabDoc.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4 ''#Thông tin DS:
                    tabDoc.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5 ''#Theo dõi DS:
                    tabDoc.SelectedTabIndex = 2
                Case Keys.D6, Keys.NumPad6 ''#Báo giá:
                    ' The handler runs only when the button is both enabled and visible, so the
                    ' shortcut cannot get past the disabling done by LockEditing or the config
                    ' check.
                    If Not btnPQ.Enabled OrElse Not btnPQ.Visible Then Return
                    btnPQ_Click(btnPQ, New System.EventArgs)
                Case Keys.D7, Keys.NumPad7 ''#Đề nghị mua hang:
                    If Not btnPR.Enabled OrElse Not btnPR.Visible Then Return
                    btnPR_Click(btnPR, New System.EventArgs)
                Case Keys.B ''#Đề nghị mua hang:
                    If Not btnPRID.Enabled OrElse Not btnPRID.Visible Then Return
                    btnPRID_Click(btnPRID, New System.EventArgs)
                Case Keys.D8, Keys.NumPad8 ''#Đơn đặt hang:
                Case Keys.S ''#Cam kết hợp đồng:
                    If Not btnSOID.Enabled OrElse Not btnSOID.Visible Then Return
                    btnSOID_Click(btnSOID, New System.EventArgs)
                Case Keys.P ''#Đơn đặt hàng:
                    ' For btnPOID only Enabled is checked, because the load code never changes its
                    ' visibility.
                    If Not btnPOID.Enabled Then Return
                    btnPOID_Click(btnPOID, New System.EventArgs)
            End Select
        End If
    End Sub

#End Region

#Region " [Event tabList] "

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabList.SelectedTabChanged
        ' While editing, selecting the search tab bounces straight back to the list tab.
        If Status > 1 AndAlso tabList.SelectedTabIndex = 0 Then tabList.SelectedTabIndex = 1
        If tabList.SelectedTabIndex = 1 Then
            ' Skipping the reload during editing keeps unsaved detail lines from being replaced.
            If Status > 1 Then Return
            LoadDetail(lblMRowID.Text)
        End If
    End Sub
#End Region

#Region " [Event lblMRowID] "

    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        ' LockEntry runs before the tab check, so status and permissions update even on the search
        ' tab. The detail lines load only when the list tab is showing.
        LockEntry()
        If tabList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
#End Region

#Region " [Status] "

    ''' <summary>
    ''' Adds the status button as a tab on tabList. Clicking an item and expanding the button both
    ''' route to ButtonStatus_Click, which dispatches on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        tabList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(CStr(sender.Tag))
    End Sub

    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP" ''#Duyệt TA:
                tabList.SelectedTabIndex = 1
                ' AP passes 2 and RL passes 1. MultiApproval writes that value directly as the
                ' approval level when no multi-step approval is configured.
                MultiApproval(2)
            Case "RL" ''#Duyệt:
                tabList.SelectedTabIndex = 1
                MultiApproval(1)

            Case "CL" ''#Hoàn thành/Đóng:
                ' The first Update argument picks the flag and the second sets its value (CL sets
                ' 2 to 1, OP sets 2 to 0). The grid cell changes only if the update succeeded, so
                ' the list matches the stored entry without a new search.
                If _Entry.Update(2, 1) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsClosed").Value = True
            Case "OP" ''#Mở:
                If _Entry.Update(2, 0) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsClosed").Value = False
            Case "LK" ''#Khóa/Chờ ghi sổ:
                If _Entry.Update(3, 1) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsLocked").Value = True
            Case "UL" ''#Mở khóa/Chờ ghi sổ:
                If _Entry.Update(3, 0) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsLocked").Value = False

            Case "AT" ''#Đính kèm:
                tabList.SelectedTabIndex = 1
                Dim aAT As New JS_frmFileEmbedList
                aAT.MenuID = MenuID : aAT.MenuAllow = MenuAllow
                aAT.EntryID = lblMRowID.Text
                aAT.EntryName = txtDocumentID.Text
                aAT.ShowDialog(Me)
                aAT = Nothing
            Case "MSG" ''#Thông báo:
                tabList.SelectedTabIndex = 1
                Dim aMSG As New UT_frmMessage
                aMSG.MenuID = MenuID : aMSG.MenuAllow = MenuAllow
                aMSG.MenuName = Me.Text
                aMSG.EntryID = lblMRowID.Text : aMSG.DocID = txtDocumentID.Text : aMSG.Subject = txtMemoVN.Text
                aMSG.ShowDialog(Me)
                aMSG = Nothing
        End Select
        ' Every action ends by reloading the entry, so the status counters and edit/delete
        ' permission reflect the change.
        LockEntry()
    End Sub

    Private Sub MultiApproval(ByVal _iApp As Byte)
        ' When _Trans.iAppS is above 0, approval goes through the log dialog. It receives the
        ' current level and the detail total of BaseAmtAftVAT, and the level it returns is written
        ' back to nudiApp.
        If _Trans.iAppS > 0 Then
            Dim e As New AP_frmApprovedLog
            With e
                .TransID = TransID : .MRowID = lblMRowID.Text
                ''#     - Info
                .BranchID = cmbBranchID.Text : .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value : .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            e.Dispose()
        Else
            ' nudiApp changes only when the direct update succeeds.
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

#End Region

#Region " [Function Lock Status] "

    ''' <summary>
    ''' Loads the entry for lblMRowID using the current Status and MenuAllow. It then copies its
    ''' status, approval level and CanDel/CanEdit to the form. LockCell may later turn delete off
    ''' again for locked detail lines.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status : .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub

#End Region

#Region " [Event dgvList] "

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim aAdv As New JS_frmAdvFind
        With aAdv
            .SearchID = MenuID
            ' The advanced filter is passed as the second where clause, and the grid's own filter
            ' stays as the first.
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        aAdv.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        tabList.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Only a right-click on a real data cell continues. Header clicks have a negative row or
        ' column index and are ignored.
        If dgvList.CurrentCell Is Nothing OrElse (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) = False _
        OrElse e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim aColumn As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case aColumn
            Case "DocumentID", "VenObjectID"
                Dim aFR As New Cyvotor.Libs.JS_MenuRun
                With aFR
                    ' RowID comes from the bound row's MRowID, EntryID from the clicked cell's
                    ' value, and both dates are the document date.
                    .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)("MRowID").ToString()
                    .EntryID = dgvList.Item(aColumn, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value : .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                ' A DocumentID cell opens the PI/PO menu, and a VenObjectID cell opens the DM/OBJ
                ' menu.
                Select Case aColumn
                    Case "DocumentID"
                        With aFR
                            .ModuleID = "PI"
                            .MenuID = "PO"
                        End With
                    Case "VenObjectID"
                        With aFR
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Cyvotor.ALL.MenuAll.JS_MenuFR(aFR)
        End Select
    End Sub

    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        ' Rows are colored by iPODue only when _PI.IsColorPO is on. Values 1, 2, 4, 5, 8 and 9 get
        ' their own colors; 3 and any other value get white.
        If Not _PI.IsColorPO Then Exit Sub
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Dim iPODue As Object = .Item("iPODue", e.RowIndex).Value
            If iPODue = 1 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
            ElseIf iPODue = 2 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
            ElseIf iPODue = 3 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.White
            ElseIf iPODue = 4 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow
            ElseIf iPODue = 5 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.OrangeRed
            ElseIf iPODue = 8 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
            ElseIf iPODue = 9 Then
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            Else
                .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.White
            End If
        End With
    End Sub

#End Region

#Region " [Private Load] "

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        ' Clearing the ID first fires lblMRowID_TextChanged, which resets status and permissions
        ' before the new result is bound.
        lblMRowID.Text = ""

        Dim aSS As New JS_Session
        With aSS
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            ' The branch session for this RowID is saved with code %. If the save fails, the
            ' search stops and the list keeps its previous rows.
            If Not .Save12() Then Exit Sub
        End With

        Dim arrParam() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        ' RowID doubles as the session ID, which ties the session rows just saved to this query.
        Dim arrValue() As Object = {RowID, _Where1, _Where2, Common.JS_OutputName}
        _dt = Data.JS_fReturnDataTable("PI_spPurchasingOrder_Find", arrParam, arrValue, True)
        bds.DataSource = _dt
        ' The action bar, the grid and the binding source all share bds, so navigating in one
        ' moves the others.
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub LoadDetail(ByVal _MRowID As String)
        ' Detail lines load with the transaction fixed to PO. Every caller here passes
        ' lblMRowID.Text, so the stamp and the detail refer to the same entry.
        _dtD = Data.JS_fReturnDataTable("PI_spPurchasingOrderDetail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, "PO"}, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
        LockCell()
    End Sub

    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' When iLock is 0, the item, color and size cells follow the row's ReadOnly state and the
    ''' Locked tag is cleared. When it is nonzero, those cells are locked. At 2 or more the row is
    ''' also tagged Locked and delete is turned off. For example, iLock 1 locks the cells but still
    ''' allows deleting the row.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            If .Item("iLock", _Row).Value = 0 Then
                .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
            Else
                .Item("ItemID", _Row).ReadOnly = True ''#Khoa vi Mvc chinh thang xuong Dvc
                .Item("ColorID", _Row).ReadOnly = True ''#Khoa vi Mvc chinh thang xuong Dvc
                .Item("ItemSize", _Row).ReadOnly = True ''#Khoa vi Mvc chinh thang xuong Dvc
                If .Item("iLock", _Row).Value >= 2 Then .Rows(_Row).Tag = "Locked" : JS_ActionBar1.DelEnable = False ''#Neu qua buoc xac nhan: Phieu khoa, Ko cho phep xoa dong
            End If
            ' Factor is read-only when the line has a fixed factor or IsSameUM is true for the
            ' row.
            .Item("Factor", _Row).ReadOnly = If(.Item("IsFixedFactor", _Row).Value OrElse IsSameUM(_Row), True, False)
        End With
    End Sub

    ''' <summary>
    ''' Does nothing for an entry whose iStatus is 0 or less. Otherwise it disables every source
    ''' button, stops row deletion and makes columns read-only by name. The name test is a
    ''' case-sensitive substring match, so UnitPrice stays editable through Unit, while ItemID
    ''' becomes read-only.
    ''' </summary>
    Private Sub LockEditing()
        If _Entry.iStatus <= 0 Then Exit Sub
        btnPQ.Enabled = False
        btnPR.Enabled = False
        btnPRID.Enabled = False
        btnSMP.Enabled = False
        btnPBID.Enabled = False
        btnSOID.Enabled = False
        btnPOID.Enabled = False
        With dgvDetail
            .AllowUserToDeleteRows = False
            For i As Integer = 0 To .ColumnCount - 1
                If .Columns(i).Name.Contains("StoreID") Then Continue For
                If .Columns(i).Name.Contains("Qty") Then Continue For
                If .Columns(i).Name.Contains("Unit") Then Continue For
                If .Columns(i).Name.Contains("Date") Then Continue For
                If .Columns(i).Name.Contains("Remarks") Then Continue For
                .Columns(i).ReadOnly = True
            Next
        End With
    End Sub
#End Region

#Region " [Toolbar Action] "

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The new row is located through JS_fViewIndex because the binding view may be sorted or
        ' filtered, so its position can differ from the table index.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = Funs.JS_NewID()
        lblSOID.Text = "" : lblPRID.Text = ""
        cldDocumentDate.Value = Today
        cldDevSODate.Value = Today
        cmbBranchID.Text = Common.JS_BranchID
        nudiPOType.Value = 0
        nudiStatus.Value = 0
        ' A transaction that requires approval starts at level 1; otherwise the entry starts at 2.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        chkIsParentPO.Checked = False
        ' When the profile list holds exactly one entry, it is preselected; otherwise the profile
        ' is left blank.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                tabList.SelectedTabIndex = 1
                ' Copy needs a current row. Every column of the current row is copied into a new
                ' row, and then the entry gets a fresh MRowID.
                If _dt.Rows.Count <= 0 Then Exit Sub
                Dim aCopy As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    aCopy(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(aCopy)
                bds.Position = Libs.JS_fViewIndex(bds, aCopy)
                JS_ActionBar1.Status = 2
                nudiStatus.Value = 0
                txtDocumentID.Focus()
                lblMRowID.Text = Funs.JS_NewID()
                ' The detail table is handed to JS_sDataCopy with the RowID column, after the
                ' header has been given its new ID.
                Subs.JS_sDataCopy(_dtD, "RowID")
            Case "Email"
                ' The report ID is a pattern built from TransID. With TransID PO it becomes PO.%,
                ' which selects every report under that transaction.
                MenuRun.ReportID = TransID & ".%" : MenuRun.TransID = TransID
                Dim aAutoMail As New UT_frmAutoMail
                aAutoMail.TransID = TransID : aAutoMail.MenuRun = MenuRun
                aAutoMail.ShowDialog(Me)
                aAutoMail = Nothing
        End Select
    End Sub
#End Region

End Class
