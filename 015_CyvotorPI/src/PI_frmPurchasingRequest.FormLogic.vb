Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.ALL

''' <summary>
''' Purchase requests (PR): the list, one request with its item lines and the suppliers asked (dgvObj),
''' on the pattern of PI_frmPurchasingOrder. Lines can be taken from a material plan (PB), a sales order
''' (SO) or a deployment plan (SMP).
''' </summary>
Partial Public Class PI_frmPurchasingRequest

#Region "Initial"

    ''' <summary>
    ''' Builds the read-only document list. SQLNoRow gets one condition chosen by settings: iPRDue
    ''' below 9 when the colour setting is on, otherwise OpenListID "01" gives today's DocumentDate,
    ''' "02" the current PeriodID, and any other value a condition on an empty DocumentID.
    ''' </summary>
    Private Sub Grid()
        Dim JGrid As New JS_GridCol(MenuID, dgvList)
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
            If _PI.IsColorPR Then
                .SQLNoRow = "(P.iPRDue<9)"
            Else
                Select Case _AP.OpenListID
                    Case "01"
                        .SQLNoRow = "(P.DocumentDate=" & JS_fCDate(Today) & ")"
                    Case "02"
                        ' Apostrophes in the period ID are doubled so the value stays one string
                        ' literal inside the SQL text, e.g. A'1 becomes 'A''1'.
                        .SQLNoRow = "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                    Case Else
                        .SQLNoRow = "(P.DocumentID='')"
                End Select
            End If
            ' SQLException is reset before the creator rule. When iPri is above 1, the list is
            ' held to documents whose CreatorID is the current user. OpenMRowID later reads this
            ' same condition and keeps it in front of its own filter.
            .SQLException = ""
            If iPri > 1 Then .SQLException = "(P.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    ''' <summary>
    ''' Sets up the editable line grid and the supplier grid, and fills their combo columns. The
    ''' ItemID combo is the source that dgvDetail_CellValueChanged reads through ColValue for the
    ''' item's name, units, store, colour/size flags and factor.
    ''' </summary>
    Private Sub GridDetail()
        Dim JG As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.None
            .CreatePanel()
        End With
        JS_GridBar1.DataGrid = dgvDetail
        ' RowID is the line key the grid bar works with; SaveDetail sends the same column as
        ' @SRowID.
        JS_GridBar1.PKID = "RowID"
        Dim cmb As JS_GridColComboEx
        cmb = dgvDetail.Columns("ItemID") : DataLoad.JS_sItemList(cmb, 1)
        cmb = dgvDetail.Columns("ColorID") : ComboCF.JS_sCFColorList(cmb, "", True)
        ' Only stores matching iStore IN (0) are offered for a line.
        cmb = dgvDetail.Columns("StoreID") : ComboCF.JS_sCFStoreList(cmb, "(iStore IN (0))", False, True, True)

        Dim JO As New JS_GridCol(MenuID & "O", dgvObj)
        With dgvObj
            .AutoGenerateColumns = False
            .ReadOnly = False
        End With
        ' The supplier grid's ObjectID column gets its own object list, separate from the buyer
        ' combo filled in Me_Load.
        cmb = dgvObj.Columns("ObjectID") : DataLoad.JS_sObjectList(cmb, 0, 2)
    End Sub

    ''' <summary>
    ''' Header controls follow bds, so moving the list position rewrites every header field. The
    ''' change to lblMRowID then raises lblMRowID_TextChanged, which reloads the entry state and, on
    ''' the detail tab, the lines. lblSOID and lblPBID hold the session IDs returned by the pick
    ''' lists.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "SOID", True))
        lblPBID.DataBindings.Add(New Binding("Text", bds, "PBID", True))

        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))

        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbBuymanID.DataBindings.Add(New Binding("Text", bds, "BuymanID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        cmbContractID.DataBindings.Add(New Binding("Text", bds, "ContractID", True))

        ' The up-down controls bind on Text. Their ValueChanged handlers turn the numbers into
        ' display names.
        nudiPRType.DataBindings.Add(New Binding("Text", bds, "iPRType", True))
        nudiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        nudiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
    End Sub

    ''' <summary>
    ''' Status becomes 1 when the list has at least one row and 0 when it is empty. Find, delete,
    ''' save and undo all end here, so the action bar always matches what the list now holds.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

#End Region

#Region "Form"

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation only, each tab is selected once and the form returns to the
        ' first tab. _ControlCreated keeps later activations from switching tabs again.
        If _ControlCreated = False Then
            SuperTabControl1.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 1 : SuperTabControl2.SelectedTabIndex = 0
            sptItem.SelectedTabIndex = 1 : sptItem.SelectedTabIndex = 0
            SuperTabControl1.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' Runs on every activation, so a document requested from another screen opens even when
        ' this form is already loaded.
        OpenMRowID()
    End Sub

    ''' <summary>
    ''' Opens a document handed over through MenuRun. It runs only when no edit is in progress and
    ''' IsThrilldown is set, and it clears the flag at once so the next activation does not search
    ''' again. With SQLException "(P.CreatorID='u1')" and RowID "X", the filter becomes " WHERE
    ''' (P.CreatorID='u1') AND (P.MRowID='X')". When RowID is empty, EntryID is matched on
    ''' DocumentID instead.
    ''' </summary>
    Private Sub OpenMRowID()
        Dim SQLInherit As String
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub
        If MenuRun.IsThrilldown = False Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        SQLInherit = dgvList.SQLException
        If MenuRun.RowID.Equals("") Then
            SQLInherit = " WHERE " & If(SQLInherit.Equals(""), "", SQLInherit & " AND ") & "(P.DocumentID='" & Replace(MenuRun.EntryID, "'", "''") & "')"
        Else
            SQLInherit = " WHERE " & If(SQLInherit.Equals(""), "", SQLInherit & " AND ") & "(P.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')"
        End If
        Find(SQLInherit, "")
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' _Trans, _Entry and _Stamp are created first because ButtonStatus, LockEntry and LoadDetail
    ''' use them. Grid runs before the list is filled, and Bind runs after it has a data source.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        DataLoad.JS_sObjectList(cmbBuymanID, 0, 3)
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
        ' Adds a Copy entry under Add. Its Tag "Copy" is the value JS_ActionBar1_SubItemClick
        ' switches on.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", 131155)
        ButtonStatus()
        nudiPRType.Minimum = 0

        Dim aAS As New AP_clsConfig
        ' btnPB and btnPBID share the "PB" visibility setting. The keyboard shortcuts below check
        ' the same Visible flags.
        btnSOID.Visible = aAS.IsVisible("SO")
        btnPB.Visible = aAS.IsVisible("PB")
        btnPBID.Visible = aAS.IsVisible("PB")
        btnSMP.Visible = aAS.IsVisible("SMP")
    End Sub

    ''' <summary>
    ''' Ctrl+digit switches tabs. Ctrl+1 is refused while editing, which matches
    ''' SuperTabControl1_SelectedTabChanged forcing the detail tab. Ctrl+7, Ctrl+B and Ctrl+S call
    ''' the button handlers only when the button is both visible and enabled, so the keys allow no
    ''' more than a click would. Ctrl+7 and Ctrl+B both end in btnPBID_Click.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then Return
                    SuperTabControl1.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    SuperTabControl1.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    SuperTabControl2.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    SuperTabControl2.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    sptItem.SelectedTabIndex = 0
                Case Keys.D6, Keys.NumPad6
                    sptItem.SelectedTabIndex = 1
                Case Keys.D7, Keys.NumPad7
                    If Not btnPB.Enabled OrElse Not btnPB.Visible Then Return
                    btnPB_Click(btnPB, New System.EventArgs)
                Case Keys.B
                    If Not btnPBID.Enabled OrElse Not btnPBID.Visible Then Return
                    btnPBID_Click(btnPBID, New System.EventArgs)
                Case Keys.S
                    If Not btnSOID.Enabled OrElse Not btnSOID.Visible Then Return
                    btnSOID_Click(btnSOID, New System.EventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While a document is being added or edited, the list tab cannot stay selected. Details are
    ''' reloaded only outside editing, so lines being typed are never replaced by stored ones.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Return
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Moving through the list changes lblMRowID through its binding. Entry state is refreshed each
    ''' time, but lines load only when the detail tab is showing; the list tab defers this to the
    ''' tab change. During add and copy this returns at once, because those handlers write the new
    ''' ID themselves.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Outside editing, only the profile name is shown. While editing, choosing a profile also
    ''' copies its iType into the request type.
    ''' </summary>
    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        nudiPRType.Text = cmbProfileID.ColValue("iType")
    End Sub

    Private Sub cmbExecutorID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExecutorID.SelectedIndexChanged
        txtExecutorName.Text = cmbExecutorID.ColValue(1)
    End Sub

    Private Sub nudiPRType_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiPRType.ValueChanged
        txtiPRTypeName.Text = JS_fSystemListGet("iPRType", nudiPRType.Value.ToString)
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub

    ''' <summary>
    ''' The status name comes from the "iPRStatus" list, not "iStatus".
    ''' </summary>
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iPRStatus", nudiStatus.Value.ToString)
    End Sub

#End Region

#Region "Status"

    ''' <summary>
    ''' The status button is added as a tab of SuperTabControl1. Both its item clicks and its expand
    ''' changes go to one handler, which uses the sender's Tag as the action code.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(CStr(sender.Tag))
    End Sub

    ''' <summary>
    ''' AP and RL approve or release through MultiApproval. CL/OP and LK/UL write close and lock
    ''' flags through _Entry.Update and mirror them into the current list row only when Update
    ''' returns True, so the list matches without a reload. AT and MSG first show the detail tab.
    ''' Every code ends in LockEntry, which refreshes status and the Edit/Delete buttons.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                If _Entry.Update(2, 1) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsClosed").Value = True
            Case "OP"
                If _Entry.Update(2, 0) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsClosed").Value = False
            Case "LK"
                If _Entry.Update(3, 1) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsLocked").Value = True
            Case "UL"
                If _Entry.Update(3, 0) Then dgvList.Rows(dgvList.CurrentRow.Index).Cells("IsLocked").Value = False
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim aAT As New JS_frmFileEmbedList
                aAT.MenuID = MenuID : aAT.MenuAllow = MenuAllow
                aAT.EntryID = lblMRowID.Text
                aAT.EntryName = txtDocumentID.Text
                aAT.ShowDialog(Me)
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim aMSG As New UT_frmMessage
                aMSG.MenuID = MenuID : aMSG.MenuAllow = MenuAllow
                aMSG.MenuName = Me.Text
                aMSG.EntryID = lblMRowID.Text : aMSG.DocID = txtDocumentID.Text : aMSG.Subject = txtMemoVN.Text
                aMSG.ShowDialog(Me)
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' When _Trans.iAppS is above 0, approval goes through the approval log dialog (with amount 0),
    ''' and nudiApp takes whatever status the dialog leaves; _iApp is not used on that path.
    ''' Otherwise _iApp is written directly, and nudiApp follows only if the update succeeds.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim e As New AP_frmApprovedLog
            With e
                .TransID = TransID : .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text : .DocumentID = txtDocumentID.Text
                .iAppStatus = nudiApp.Value : .Amount = 0
                .ShowDialog()
                nudiApp.Value = .iAppStatus
            End With
            e.Dispose()
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Reloads the stored state of the current document with the form's status and rights. It
    ''' copies iStatus and iApp into the header and enables Delete and Edit from CanDel and CanEdit.
    ''' JS_ActionBar1_EditClick relies on this running before it tests EditEnable.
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

#Region "dgvList"

    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim aAdv As New JS_frmAdvFind
        With aAdv
            .SearchID = MenuID
            ' The grid's own filter goes in as the first condition and the dialog's as the second.
            ' Nothing is reloaded on cancel.
            If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
        End With
        aAdv.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ' Acts only on a right-click over a data cell; header clicks give a negative row or column
        ' index.
        If dgvList.CurrentCell Is Nothing OrElse (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) = False _
        OrElse e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub
        If Not dgvList.Columns(e.ColumnIndex).Name.Equals("DocumentID") Then Exit Sub
        Dim aFR As New JS_MenuRun
        With aFR
            ' MRowID is read from the bound DataRowView, so it does not need to be a visible grid
            ' column.
            .RowID = CType(dgvList.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)("MRowID").ToString()
            .EntryID = dgvList.Item("DocumentID", e.RowIndex).Value
            ' Both dates take the date shown in the header controls.
            .Date1 = cldDocumentDate.Value : .Date2 = cldDocumentDate.Value
            .CanPrt = CanPrt
            .Position = MousePosition
            .ModuleID = "PI" : .MenuID = "PR"
        End With
        MenuAll.JS_MenuFR(aFR)
    End Sub

    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        ' Rows are coloured by their due state (iPRDue) only when the setting asks for it, as in the order list.
        If Not _PI.IsColorPR Then Exit Sub
        With dgvList
            If .RowCount <= 0 OrElse Not .Columns.Contains("iPRDue") Then Exit Sub
            Select Case JS_fIsNull(.Item("iPRDue", e.RowIndex).Value, 0)
                Case 1 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
                Case 2 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                Case 4 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow
                Case 5 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.OrangeRed
                Case 8 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
                Case 9 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightGray
                Case Else : .Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.White
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clearing lblMRowID first raises its TextChanged handler before the new list arrives. The
    ''' branch session saved under RowID (CodeID "%") must succeed, or the old list stays. Both
    ''' filters, the session and the output name then go to the find procedure, and the new table is
    ''' rebound to bds, the action bar and the grid before LockEdit sets the status.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim aSS As New JS_Session
        With aSS
            .CFID = "BranchID" : .SessionID = RowID : .CodeID = "%" : .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With
        _dtList = JS_fReturnDataTable("PI_spPurchasingRequest_Find", New String() {"@SessionID", "@Where1", "@Where2", "@OutputName"}, _
                                      New Object() {RowID, _Where1, _Where2, JS_OutputName}, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' Loads lines and suppliers for one document and reads its current stamp into lblStampID.
    ''' BefSave compares that stamp with a fresh one when an edit is saved. Every caller here passes
    ''' lblMRowID.Text, so the stamp and the lines always refer to the same ID.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = JS_fReturnDataTable("PI_spPurchasingRequestDetail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, TransID}, True)
        dgvDetail.DataSource = _dtDetail
        JS_GridBar1.Data = _dtDetail
        _dtObj = JS_fReturnDataTable("PI_spPurchasingRequestObj_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvObj.DataSource = _dtObj
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub

#End Region

#Region "Action bar"

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        ' JS_fViewIndex finds the new row's position in the binding view, which can differ from
        ' its table index when the view is sorted or filtered.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        ' Adding mode is set before a new ID is written to lblMRowID, so lblMRowID_TextChanged
        ' returns at its first check instead of loading an entry that does not exist yet.
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblSOID.Text = "" : lblPBID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiPRType.Value = 0
        nudiStatus.Value = 0
        ' Without an approval step (IsApp false), a new document starts at iApp 2 rather than 1.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        ' With exactly one profile available, it is chosen automatically.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        ' txtDocumentID is disabled under automatic numbering (see StatusChanged), so focus goes
        ' to the date instead.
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
            ' Copies every column of the current list row into a new row, then gives it a new
            ' MRowID, status 0 and empty source links. Lines and suppliers are copied with
            ' JS_sDataCopy on their RowID key. At least one list row is required.
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                If _dtList.Rows.Count <= 0 Then Exit Sub
                Dim aCopy As DataRow = _dtList.NewRow
                For i As Integer = 0 To _dtList.Columns.Count - 1
                    aCopy(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dtList.Rows.Add(aCopy)
                bds.Position = Libs.JS_fViewIndex(bds, aCopy)
                JS_ActionBar1.Status = 2
                nudiStatus.Value = 0
                txtDocumentID.Focus()
                lblMRowID.Text = JS_NewID()
                lblSOID.Text = "" : lblPBID.Text = ""
                JS_sDataCopy(_dtDetail, "RowID")
                JS_sDataCopy(_dtObj, "RowID")
        End Select
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' Refreshes rights just before deletion, so DelEnable reflects the stored state at that
        ' moment.
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is captured before Del, because deleting moves the position and the
        ' header then shows another row.
        Dim str As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", str, 0D)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the document in the database first; on failure the list is left untouched. After the
    ''' row is removed, the position goes to the previous row when the last row was deleted, or
    ''' stays at the same index, which now holds the next row. With 5 rows, deleting index 4 moves
    ''' to 3; deleting index 2 stays at 2. Deleting the only row gives I = 0 = Count, so the
    ''' position is set to -1.
    ''' </summary>
    Private Function Del() As Boolean
        Dim I As Integer = bds.Position
        Dim SQLParams(0) As SqlParameter
        SQLParams(0) = New SqlParameter("@MRowID", lblMRowID.Text)
        If Not JS_fExecuteNonQuery("PI_spPurchasingRequest_Del", SQLParams, True) Then Return False
        bds.RemoveAt(I)
        ' AcceptChanges keeps the removed row from lingering as a pending deletion that
        ' JS_ActionBar1_UndoClick's RejectChanges would bring back.
        _dtList.AcceptChanges()
        If I = bds.Count Then
            bds.Position = I - 1
        ElseIf I > 0 Then
            bds.Position = I
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        ' Rights are refreshed before the EditEnable test, so a document closed or locked
        ' elsewhere cannot be opened for editing.
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        ' Lines are reloaded from the database, so the edit starts from stored data rather than
        ' whatever the grid last showed.
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)
        ' When AP_DateLocked.Check returns True, the date stays enabled and takes focus. Otherwise
        ' the date is disabled for the rest of the edit.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
            Exit Sub
        End If
        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub

    ''' <summary>
    ''' Checks the header before any line is added or taken from a pick list. Or, not OrElse, is
    ''' used so all four fields are checked and each one gets its own error mark. Any header failure
    ''' switches to the first header tab.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtMemoVN, Status, "") Or JS_fErrorPro(cmbProfileID, Status, "") Or _
           JS_fErrorPro(cmbBranchID, Status, "") Or JS_fErrorPro(cmbBuymanID, Status, "") Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        Return ControlRequire()
    End Function

    Private Function BefSave() As Boolean
        ' Clears the recalculation guard, so a flag left set cannot block later quantity updates.
        _IsCalculating = False
        If Not BefDetail() Then Return False
        ' AcceptChanges drops lines deleted in the grid and leaves every remaining line Unchanged.
        ' SaveDetail then marks them Added, so the full line set is staged on every save.
        _dtDetail.AcceptChanges()
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        Dim Success As Boolean = True
        With dgvDetail
            .ErrorClear()
            For iRow As Integer = 0 To .RowCount - 1
                ' Only a trailing line with no item is skipped, namely the blank row appended by
                ' DataAddRow. An empty item anywhere else is flagged.
                If JS_fIsNull(.Item("ItemID", iRow).Value, "").Equals("") AndAlso iRow = .RowCount - 1 Then Continue For
                ' Success is only ever set to False, so every failing cell in every row is marked
                ' before the save is refused.
                If JS_fIsNull(.Item("ItemID", iRow).Value, "").Equals("") Then .Item("ItemID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fIsNull(.Item("StoreID", iRow).Value, "").Equals("") Then .Item("StoreID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If .Item("Factor", iRow).Value <= 0 Then .Item("Factor", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fC01(.Item("IsColor", iRow).Value) = 1 AndAlso JS_fIsNull(.Item("ColorID", iRow).Value, "").Equals("") Then .Item("ColorID", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                If JS_fC01(.Item("IsSize", iRow).Value) = 1 AndAlso .Item("ItemSize", iRow).Value = 0 Then .Item("ItemSize", iRow).ErrorText = "Ô này bắt buộc nhập." : Success = False
                ' DateDiff below 0 means Date2 is earlier than Date1. For example, Date1 on the
                ' 10th and Date2 on the 8th gives -2.
                If DateDiff(DateInterval.Day, CDate(.Item("Date1", iRow).Value), CDate(.Item("Date2", iRow).Value)) < 0 Then .Item("Date1", iRow).ErrorText = "Từ ngày phải <= đến ngày." : Success = False
            Next
        End With
        If Not Success Then Return False
        If Not JS_fCheckStoreAllow(dgvDetail, "StoreID") Then Return False
        ' When editing, a stamp that differs from the one read in LoadDetail means the document
        ' was saved by someone else meanwhile, and this save is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." _
                            + ControlChars.CrLf + "Để bảo toàn dữ liệu, hệ thống không thể lưu được." _
                            + ControlChars.CrLf + "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail(RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' Status is captured before Save because LockEdit changes it afterwards, and the audit log
        ' needs to know whether this was an add (2) or an edit.
        Dim LastStatus As Byte = Status
        If Save() Then
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(LastStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
            If _Trans.IsMsg Then ButtonStatus("MSG")
        End If
    End Sub

    ''' <summary>
    ''' Saves the header in one transaction. CommandTimeout 0 lets the procedure run without a time
    ''' limit. Rollback is wrapped because tran is still Nothing when opening or beginning fails.
    ''' bds.EndEdit runs only after a successful commit.
    ''' </summary>
    Private Function Save() As Boolean
        Dim Success As Boolean = False
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN)
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PI_spPurchasingRequest_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@BuymanID", cmbBuymanID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@ContractID", cmbContractID.Text)
                .Parameters.AddWithValue("@iPRType", nudiPRType.Value)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iApp", nudiApp.Value)
                .Parameters.AddWithValue("@iStatus", nudiStatus.Value)
                ' The Tag holds the AutomaticText that AutoID stored; it is empty when numbering
                ' is manual.
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' Tells the procedure whether this is an add (2) or an edit (3).
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            bds.EndEdit()
            Success = True
        Catch ex As Exception
            Try
                tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return Success
    End Function

    ''' <summary>
    ''' Stages the item lines (PI_spPurchasingRequestDetailTmp_Save, the procedure the SO/SMP pick lists use too)
    ''' and the suppliers (PI_spPurchasingRequestObjTmp_Save) under _SessionID for PI_spPurchasingRequest_Save.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim da As New SqlDataAdapter
        Try
            ' Pushes any cell still being edited into the tables before the rows are read.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            dgvObj.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtDetail.Rows.Count - 1
                ' Deleted rows are skipped because reading or writing a column of a deleted
                ' DataRow throws.
                If _dtDetail.Rows(i).RowState = DataRowState.Deleted Then Continue For
                ' Unchanged rows become Added, so the adapter sends every line through the staging
                ' procedure, not just edited ones.
                If _dtDetail.Rows(i).RowState = DataRowState.Unchanged Then _dtDetail.Rows(i).SetAdded()
                ' iRow records the table index as the line order; deleted rows leave gaps, e.g. 0,
                ' 2, 3.
                _dtDetail.Rows(i)("iRow") = i
                _dtDetail.Rows(i).EndEdit()
            Next
            For i As Integer = 0 To _dtObj.Rows.Count - 1
                If _dtObj.Rows(i).RowState = DataRowState.Unchanged Then _dtObj.Rows(i).SetAdded()
            Next
            cnn.Open()
            da.InsertCommand = New SqlCommand("PI_spPurchasingRequestDetailTmp_Save", cnn)
            With da.InsertCommand
                .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@SOMRowID", SqlDbType.VarChar, 50, "SOMRowID")
                .Parameters.Add("@SODRowID", SqlDbType.VarChar, 50, "SODRowID")
                .Parameters.Add("@PBMRowID", SqlDbType.VarChar, 50, "PBMRowID")
                .Parameters.Add("@PBDRowID", SqlDbType.VarChar, 50, "PBDRowID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.Add("@ColorID", SqlDbType.VarChar, 30, "ColorID")
                .Parameters.Add("@ItemSize", SqlDbType.Int, 20, "ItemSize")
                .Parameters.Add("@StoreID", SqlDbType.VarChar, 30, "StoreID")
                .Parameters.Add("@Date1", SqlDbType.DateTime, 30, "Date1")
                .Parameters.Add("@Date2", SqlDbType.DateTime, 30, "Date2")
                .Parameters.Add("@Factor", SqlDbType.Decimal, 20, "Factor")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@VolQty", SqlDbType.Decimal, 20, "VolQty")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 20, "iRow")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            ' Modified rows go through the same staging procedure as Added ones.
            da.UpdateCommand = da.InsertCommand
            Dim dtChanged As DataTable = _dtDetail.GetChanges(DataRowState.Added Or DataRowState.Modified)
            ' GetChanges returns Nothing when there are no Added or Modified rows, so the update
            ' is skipped.
            If dtChanged IsNot Nothing Then da.Update(dtChanged)

            da.InsertCommand = New SqlCommand("PI_spPurchasingRequestObjTmp_Save", cnn)
            With da.InsertCommand
                .CommandTimeout = 0 : .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@ObjectID", SqlDbType.VarChar, 30, "ObjectID")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With
            da.UpdateCommand = da.InsertCommand
            dtChanged = _dtObj.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtChanged IsNot Nothing Then da.Update(dtChanged)
            Return True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Without automatic numbering, it only requires a document number to be entered. An edit keeps
    ''' its existing number. Otherwise a number is built from branch, buyer and date, and its
    ''' AutomaticText is kept in the Tag for Save. On failure both are cleared and False stops
    ''' JS_ActionBar1_SaveClick.
    ''' </summary>
    Private Function AutoID() As Boolean
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        If Status = 3 Then Return True
        Dim _Automatic As New JS_Automatic
        With _Automatic
            .BranchID = cmbBranchID.Text
            .iData = 1
            .TransID = TransID
            .ObjectID = cmbBuymanID.Text
            .TransDate = cldDocumentDate.Value
            If .CreateID Then
                txtDocumentID.Text = .DocumentID
                txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        txtDocumentID.Text = "" : txtDocumentID.Tag = ""
        Return False
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' RejectChanges removes a row added by Add or Copy and restores edited header values. The
        ' lines are then reloaded from the database.
        _dtList.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Transaction settings are re-read on every status change, so IsAuto and IsApp reflect the
        ' current setup.
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        ' Users never add line rows directly; lines come from DataAddRow, the pick lists or the
        ' import.
        dgvDetail.AllowUserToAddRows = False
        dgvObj.AllowUserToAddRows = Status > 1
        dgvObj.ReadOnly = Status <= 1
        ' Import replaces all lines, so it is allowed only while adding.
        btnExcel.Enabled = Not CloseButton AndAlso Status = 2
        btnPB.Enabled = Not CloseButton
        btnPBID.Enabled = Not CloseButton
        btnSOID.Enabled = Not CloseButton
        btnSMP.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton
        btnDelZero.Enabled = Not CloseButton
        ' Viewing enables the renumber dialog when CanEdit holds, adding always allows AutoID, and
        ' editing disables the button.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        JS_GridBar1.Enabled = Status > 1
        If _Trans.IsAuto Then txtDocumentID.Enabled = False
        If Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    ''' <summary>
    ''' On the detail tab, only the open document is printed. On the list, each selected DocumentID
    ''' cell adds its row's MRowID; cells in other columns add nothing. The session list exists only
    ''' for the print call and is deleted afterwards.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim DocumentList As New AP_DocumentList
        DocumentList.SessionID = JS_NewID()
        If SuperTabControl1.SelectedTabIndex = 1 Then
            DocumentList.RowAdd(lblMRowID.Text)
        Else
            For i As Integer = 0 To dgvList.SelectedCells.Count - 1
                If dgvList.Columns(dgvList.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                    DocumentList.RowAdd(dgvList.Item("MRowID", dgvList.SelectedCells(i).RowIndex).Value)
                End If
            Next
        End If
        DocumentList.Save()
        Dim Menu As New JS_MenuRun
        With Menu
            .MenuID = TransID
            .SessionID = DocumentList.SessionID
            .CanPrt = CanPrt
            .iPri = iPri
        End With
        CZ.MenuCZ.JS_PrintCZ(Menu)
        DocumentList.Del()
    End Sub

#End Region

#Region "Lines"

    ''' <summary>
    ''' While viewing, the change-number dialog is shown and the new number appears on OK. Otherwise
    ''' a number is generated through AutoID.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        If Status = 1 Then
            With New JS_frmEntryIDChange
                .TransID = TransID : .TransName = Me.Text : .RowID = lblMRowID.Text
                .EntryID1 = txtDocumentID.Text : .EntryID2 = txtDocumentID.Text
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtDocumentID.Text = .EntryID2
            End With
        Else
            AutoID()
        End If
    End Sub

    ''' <summary>
    ''' Appends a line whose SO and PB source links are empty, as for a line typed by hand.
    ''' </summary>
    Private Sub DataAddRow()
        JS_sDataAddRow(_dtDetail)
        With _dtDetail.Rows(_dtDetail.Rows.Count - 1)
            .Item("SOMRowID") = "" : .Item("SODRowID") = ""
            .Item("PBMRowID") = "" : .Item("PBDRowID") = ""
        End With
    End Sub

    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            ' Missing units count as empty text, so two blank units are treated as the same.
            Return JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, ""))
        End With
    End Function

    ''' <summary>
    ''' Keeps InvQty and VolQty consistent through Factor. The factor is refetched when InvQty is
    ''' edited or when InvQty is 0, which replaces a hand-typed factor in those cases. Editing
    ''' InvQty 3 with factor 12 gives VolQty 36. Editing VolQty 30 with factor 12 gives InvQty 2.5
    ''' before unit rounding.
    ''' </summary>
    Private Sub QtyCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            If _ColName.Equals("InvQty") OrElse .Item("InvQty", _iRow).Value = 0 Then
                .Item("Factor", _iRow).Value = JS_fUMFactor(.Item("ItemID", _iRow).Value, .Item("InvUMID", _iRow).Value, .Item("VolUMID", _iRow).Value, 1)
            End If
            Select Case _ColName
                Case "InvQty", "Factor"
                    .Item("VolQty", _iRow).Value = JS_fQtyRound(.Item("VolUMID", _iRow).Value, .Item("InvQty", _iRow).Value * .Item("Factor", _iRow).Value)
                Case "VolQty"
                    ' With the same units, quantities are equal and the factor is forced to 1.
                    If IsSameUM(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    ' A zero factor gives InvQty 0 rather than dividing by zero.
                    ElseIf .Item("Factor", _iRow).Value = 0 Then
                        .Item("InvQty", _iRow).Value = 0
                    Else
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                    End If
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Any runtime error jumps to KetThuc, which clears _IsCalculating so a failure partway
        ' through cannot leave quantity recalculation blocked.
        On Error GoTo KetThuc
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim ColName As String = .Columns(e.ColumnIndex).Name
            Select Case ColName
                Case "ItemID"
                    Dim cmbItemID As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    ' Nothing is filled when the typed value matches no item in the combo.
                    If cmbItemID.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = cmbItemID.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cmbItemID.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = cmbItemID.ColValue("VolUMID")
                    ' A profile with StoreID1 overrides the item's default store.
                    If String.Compare(cmbProfileID.ColValue("StoreID1"), "") = 0 Then
                        .Item("StoreID", e.RowIndex).Value = cmbItemID.ColValue("StoreID")
                    Else
                        .Item("StoreID", e.RowIndex).Value = cmbProfileID.ColValue("StoreID1")
                    End If
                    .Item("IsColor", e.RowIndex).Value = cmbItemID.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cmbItemID.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = cmbItemID.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = cmbItemID.ColValue("Factor")
                    ' Factor is locked when the item fixes it or when both units are the same.
                    .Item("Factor", e.RowIndex).ReadOnly = CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUM(e.RowIndex)
                Case "Factor", "InvQty", "VolQty"
                    ' QtyCalc writes other quantity cells, which raise this event again. The guard
                    ' makes those nested calls return at once.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    QtyCalc(ColName, e.RowIndex)
                    _IsCalculating = False
                Case "Date1"
                    ' Changing either date pulls the other along, so Date1 never ends up after
                    ' Date2.
                    If DateDiff(DateInterval.Day, CDate(.Item("Date1", e.RowIndex).Value), CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then
                        .Item("Date2", e.RowIndex).Value = .Item("Date1", e.RowIndex).Value
                    End If
                Case "Date2"
                    If DateDiff(DateInterval.Day, CDate(.Item("Date1", e.RowIndex).Value), CDate(.Item("Date2", e.RowIndex).Value)) < 0 Then
                        .Item("Date1", e.RowIndex).Value = .Item("Date2", e.RowIndex).Value
                    End If
            End Select
        End With
        Exit Sub
' Error landing point; it only resets the guard.
KetThuc: _IsCalculating = False
    End Sub

    ''' <summary>
    ''' Leaving a cell of the last row once it has an item appends a new blank line. This stands in
    ''' for the grid's own new row, which StatusChanged turns off.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRow()
    End Sub

    ''' <summary>
    ''' Clicking an empty line grid while editing creates the first line, provided the header passes
    ''' BefDetail.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

    ''' <summary>
    ''' Entering the grid does the same, so keyboard users also get a first line.
    ''' </summary>
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

    ''' <summary>Merges lines a pick list staged under _SessionID (read by _SP) and recalculates their quantities.</summary>
    Private Sub LoadLines(ByVal _SP As String, ByVal _SessionID As String)
        Dim _dtTmp As DataTable = JS_fReturnDataTable(_SP, New String() {"@SessionID"}, New Object() {_SessionID}, True)
        ' Merging keeps existing lines and local changes, and columns the procedure returns that
        ' the table lacks are ignored.
        _dtDetail.Merge(_dtTmp, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtDetail
        ' Every row is recalculated from InvQty, including lines that were there before the merge,
        ' so their factors and VolQty are refreshed too.
        For k As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True : QtyCalc("InvQty", k) : _IsCalculating = False
        Next
        JS_sDelNone(_dtDetail, "ItemID")
        sptItem.SelectedTabIndex = 0
    End Sub

    Private Sub btnPB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPB.Click
        ' Both PB buttons open the same pick list.
        btnPBID_Click(sender, e)
    End Sub

    ''' <summary>
    ''' After OK, the pick list's RowID is the session holding its chosen lines. It is also stored
    ''' in lblPBID, which is bound to PBID.
    ''' </summary>
    Private Sub btnPBID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPBID.Click
        If Not BefDetail() Then Exit Sub
        Dim fFrm As New PI_frmPurchasingOrderPB
        With fFrm
            .TransID = "PB"
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadLines("PI_spPurchasingRequestDetail_PB", .RowID)
                lblPBID.Text = .RowID
            End If
        End With
    End Sub

    Private Sub btnSOID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSOID.Click
        If Not BefDetail() Then Exit Sub
        Dim fFrm As New PI_frmPurchasingRequestSO
        With fFrm
            ' Here the caller supplies the session ID before the dialog opens.
            .RowID = JS_NewID()
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadLines("PI_spPurchasingRequestDetail_SO", .RowID)
                lblSOID.Text = .RowID
            End If
        End With
    End Sub

    ''' <summary>
    ''' The plan pick list gets the branch. Its lines are read with the same SO procedure, and its
    ''' session is stored in lblSOID.
    ''' </summary>
    Private Sub btnSMP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMP.Click
        If Not BefDetail() Then Exit Sub
        Dim fFrm As New PI_frmPurchasingRequestSMP
        With fFrm
            .RowID = JS_NewID()
            .BranchID = cmbBranchID.Text
            If .ShowDialog(Me) = DialogResult.OK Then
                LoadLines("PI_spPurchasingRequestDetail_SO", .RowID)
                lblSOID.Text = .RowID
            End If
        End With
    End Sub

    Private Sub btnCFI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        ' Only while adding or editing.
        If Status <= 1 Then Exit Sub
        Dim f As New AL_frmItemSelected
        If f.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then LoadLines("PI_spPurchasingRequestDetail_CFI", f.RowID)
    End Sub

    Private Sub btnDelZero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelZero.Click
        JS_sDelZero(_dtDetail, "InvQty")
    End Sub

    ''' <summary>
    ''' Lists each line with an item, with zero quantities and no store or location, under the
    ''' form's RowID session. Old rows of that session are deleted before saving, and then the list
    ''' is printed.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _List As New AP_ItemList
        For i As Integer = 0 To dgvDetail.RowCount - 1
            If JS_fIsNull(dgvDetail("ItemID", i).Value, "").Equals("") Then Continue For
            _List.InvAcctID = "" : _List.StoreID = "" : _List.LocationID = ""
            _List.ItemID = CStr(dgvDetail("ItemID", i).Value)
            _List.ColorID = CStr(dgvDetail("ColorID", i).Value) : _List.ItemSize = dgvDetail("ItemSize", i).Value
            _List.InvQty = 0 : _List.VolQty = 0
            _List.RowAdd()
        Next
        With _List
            .SessionID = RowID : .iData = 1 : .Del() : .Save() : .Print()
        End With
    End Sub

    Private Sub btnAllo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllo.Click
        sptItem.SelectedTabIndex = 0
        ' Pending changes are accepted before the table is handed to the summary dialog. After OK,
        ' every line's quantities are recalculated from InvQty.
        _dtDetail.AcceptChanges()
        Dim f As New AP_frmItemSum
        With f
            .MenuAllow = MenuAllow
            .ItemID = "ItemID" : .ItemName = "ItemName" : .ColorID = "ColorID" : .ItemSize = "ItemSize"
            .iStatus = Status
            .Data = _dtDetail
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                For i As Integer = 0 To dgvDetail.RowCount - 1
                    _IsCalculating = True : QtyCalc("InvQty", i) : _IsCalculating = False
                Next
            End If
        End With
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using f As New JS_frmImport(MenuID)
        If f.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The imported lines replace the line table outright rather than merging into it, and both
        ' the grid and the grid bar are rebound to the new table.
        _dtDetail = JS_fReturnDataTable("PI_spPurchasingRequestDetail_Imp", New String() {"@OutputName"}, New Object() {JS_OutputName}, True)
        dgvDetail.DataSource = _dtDetail
        JS_GridBar1.Data = _dtDetail
        End Using
    End Sub

#End Region

End Class
