' Implements the selling-order list, status actions and detail loading for transaction "SO".
' Me_Load builds the _Trans, _Entry and _Stamp helpers, fills the lookup combos, prepares both
' grids and the status and context menus. Find fills _dt through a stored procedure and binds it
' through bds to dgvList and the action bar. Changes to lblMRowID drive LockEntry, which refreshes
' status flags and edit/delete permissions. When the detail tab is selected, they also drive
' LoadDetail, which reloads _dtD and calls LockCell to set per-cell read-only state. While Status
' is above 1, the tab and row-change handlers skip these reloads.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.ALL.MenuAll

Partial Public Class SI_frmSellingOrderCZ
    Inherits JS_Form

    ''' <summary>
    ''' The _Trans, _Entry and _Stamp helpers are created before anything else because ButtonStatus,
    ''' MultiApproval, LockEntry and LoadDetail all read them.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TransID = "SO"
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)

        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        JS_sCFForgList(cmbOrglID, "")
        JS_sObjectList(cmbCusObjectID, 2, 1)
        JS_sObjectList(cmbInvObjectID, 2, 1)
        JS_sObjectList(cmbSalesmanID, 0, 3)
        JS_sCFPaymentList(cmbPaymentID, "", True)
        JS_sCFNationList(cmbDevNationID, "", True)
        JS_sCFBankList(cmbBorrowID, "", True)

        Grid()
        GridDetail()

        dgvList.Find()
        Bind()

        ButtonStatus()
        MenuAdd()

        nudiSOType.Minimum = 0
    End Sub

    ''' <summary>
    ''' Ctrl+1 and Ctrl+2 choose tabs 0 and 1 of SuperTabControl1, and Ctrl+3 to Ctrl+5 choose tabs
    ''' 0 to 2 of SuperTabControl2. Ctrl+1 is ignored while Status is above 1.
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
                    SuperTabControl2.SelectedTabIndex = 2
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While Status is above 1, selecting tab 0 is forced back to tab 1. That assignment raises
    ''' this event again, and the re-entered call then exits at the Status check, so details are not
    ''' reloaded. Otherwise, opening tab 1 loads the details of the current lblMRowID.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then
            SuperTabControl1.SelectedTabIndex = 1
        End If
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Entry flags are refreshed on every header change, but detail rows are only queried when tab
    ''' 1 is showing. Browsing on tab 0 therefore costs no detail loads, and SelectedTabChanged
    ''' loads them once tab 1 is opened.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

#Region "Status"

    ''' <summary>
    ''' ItemClick and ExpandChange both route to one handler, which acts on the sender's Tag. A Tag
    ''' matching no case only refreshes LockEntry.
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
        ButtonStatus(sender.Tag)
    End Sub

    ''' <summary>
    ''' AP and RL approve or release through MultiApproval with 2 and 1. CL/OP and LK/UL call
    ''' _Entry.Update with 2 or 3 as the first argument and 1 or 0 as the value. The IsClosed or
    ''' IsLocked cell of the current list row is mirrored only when Update returns True. Every path
    ''' ends in LockEntry so the action bar matches the new state.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                MultiApproval(2)
            Case "RL"
                MultiApproval(1)
            Case "CL"
                If _Entry.Update(2, 1) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
                End If
            Case "OP"
                If _Entry.Update(2, 0) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
                End If
            Case "LK"
                If _Entry.Update(3, 1) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
                End If
            Case "UL"
                If _Entry.Update(3, 0) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
                End If
            ' Attachments and messages switch to tab 1 first, which loads the details when Status
            ' is 1 or less, and then open a modal dialog keyed by lblMRowID and the document
            ' number.
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New JS_frmFileEmbedList
                With frm
                    .MenuID = "SO"
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = CStr(txtDocumentID.Text)
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New UT_frmMessage
                With frm
                    .MenuID = "SO"
                    .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = CStr(txtDocumentID.Text)
                    .Subject = CStr(txtMemoVN.Text)
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' When _Trans.iAppS is above 0, approval goes through AP_frmApprovedLog, seeded with the
    ''' current nudiApp value and the detail total of BaseAmtAftVAT. The dialog's iAppStatus is
    ''' written back whatever way it closes, and _iApp is not used on that path. Otherwise Update(1,
    ''' _iApp) sets the value directly, and nudiApp changes only on success.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            With New AP_frmApprovedLog
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = CStr(txtDocumentID.Text)
                .iAppStatus = nudiApp.Value
                .Amount = dgvDetail.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                nudiApp.Value = .iAppStatus
                .Dispose()
            End With
        Else
            If _Entry.Update(1, _iApp) Then nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' ActionStatus and MenuAllow are set before EntryLoad. The loaded iStatus, iApp, CanDel and
    ''' CanEdit are then copied to the form and the action bar.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            nudiStatus.Value = .iStatus
            nudiApp.Value = .iApp

            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

    ''' <summary>
    ''' The grid's own filter is passed as the first condition and the advanced dialog's SQLWhere as
    ''' the second. Cancelling the dialog leaves the list unchanged.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New JS_frmAdvFind
            .SearchID = "SO"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only right-clicks on a real cell in the DocumentID or CusObjectID column open a run menu at
    ''' the mouse position. Both dates come from cldDocumentDate.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim ColName As String
        ColName = dgvList.Columns(e.ColumnIndex).Name
        Select Case ColName
            Case "DocumentID", "CusObjectID"
                Dim clsFR As New JS_MenuRun
                With clsFR
                    .RowID = lblMRowID.Text
                    .EntryID = CStr(dgvList.Item(ColName, e.RowIndex).Value)
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                    ' The grid makes the clicked cell current before it raises this event, so
                    ' RowID and the document ID both come from the clicked row.
                    .IsChecked = chkIsParentSO.Checked
                End With
                ' The module and menu pair depends on the clicked column: SI/SO for a document and
                ' DM/OBJ for a customer.
                Select Case ColName
                    Case "DocumentID"
                        With clsFR
                            .ModuleID = "SI"
                            .MenuID = "SO"
                        End With
                    Case "CusObjectID"
                        With clsFR
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                MenuAll.JS_MenuFR(clsFR)
        End Select
    End Sub

    ''' <summary>
    ''' Runs only when IsColorSO is set, and then recolours the row on each paint from its iSODue
    ''' value. Values 3 and any value not listed both give white.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        If Not _SI.IsColorSO Then Exit Sub
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Select Case .Item("iSODue", e.RowIndex).Value
                Case 1
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
                Case 2
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
                Case 3
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                Case 4
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                Case 5
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
                Case 8
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
                Case 9
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
                Case Else
                    .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End Select
        End With
    End Sub

#Region "Find"

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim clsSS As New JS_Session
        With clsSS
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12() Then Exit Sub
        End With

        Dim _asParameter() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _avParameter() As Object = {RowID, _Where1, _Where2, JS_OutputName}

        _dt = JS_fReturnDataTable("SI_spSellingOrder_Find", _asParameter, _avParameter, True)
        ' bds is shared by the action bar and dgvList, so navigating in either moves the same
        ' current row.
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds

        LockEdit()
    End Sub

#End Region

    ''' <summary>
    ''' The stamp uses lblMRowID.Text rather than _MRowID. Each caller here passes that same text,
    ''' so both values match. LockCell runs after binding because it reads the freshly loaded cells.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        Dim _asParameter() As String = {"@MRowID", "@TransID"}
        Dim _avParameter() As Object = {_MRowID, TransID}

        _dtD = JS_fReturnDataTable("SI_spSellingOrderDetail_Load", _asParameter, _avParameter, True)
        dgvDetail.DataSource = _dtD
        JS_GridBar1.Data = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()

        LockCell()
    End Sub

#Region "LockCell"

    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                LockCell(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' For an unlocked row (iLock 0), ItemID and ColorID follow the row's ReadOnly state and the
    ''' Tag is cleared. If RowID differs from PRowID, ItemID, ColorID, Length and Width are also
    ''' made read-only. A locked row gets all four read-only, Tag "Locked", and delete disabled for
    ''' the whole entry, so one locked line blocks deletion.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        With dgvDetail
            If .Item("iLock", _Row).Value = 0 Then
                .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                .Rows(_Row).Tag = ""
                If Not .Item("RowID", _Row).Value.Equals(.Item("PRowID", _Row).Value) Then
                    .Item("ItemID", _Row).ReadOnly = True
                    .Item("ColorID", _Row).ReadOnly = True
                    .Item("Length", _Row).ReadOnly = True
                    .Item("Width", _Row).ReadOnly = True
                End If
            Else
                .Item("ItemID", _Row).ReadOnly = True
                .Item("ColorID", _Row).ReadOnly = True
                .Item("Length", _Row).ReadOnly = True
                .Item("Width", _Row).ReadOnly = True
                .Rows(_Row).Tag = "Locked"

                JS_ActionBar1.DelEnable = False
            End If
            ' Factor is read-only when IsFixedFactor or IsSameUM is true. For example,
            ' IsFixedFactor False with IsSameUM True gives Not (True And False), which is True, so
            ' the cell is read-only.
            .Item("Factor", _Row).ReadOnly = Not (Not CBool(.Item("IsFixedFactor", _Row).Value) AndAlso Not CBool(IsSameUM(_Row)))
        End With
    End Sub

#End Region

#Region "Menu"

    ''' <summary>
    ''' Adds three context items to dgvDetail, each identified by its Tag (IVB, PNC, PNO), which
    ''' mnu_Click dispatches on.
    ''' </summary>
    Private Sub MenuAdd()
        Dim cms As New ContextMenuStrip
        For i As Integer = 1 To 3
            Dim Item1 As New ToolStripMenuItem
            Select Case i
                Case 1
                    Item1.Image = My.Resources.Add
                    Item1.Text = "Kiểm tra số dư tồn kho"
                    Item1.Tag = "IVB"
                Case 2
                    Item1.Image = My.Resources.Tag
                    Item1.Text = "Kiểm tra Định mức"
                    Item1.Tag = "PNC"
                Case 3
                    Item1.Image = My.Resources.Tag
                    Item1.Text = "Mở xem Định mức"
                    Item1.Tag = "PNO"
            End Select
            AddHandler Item1.Click, AddressOf mnu_Click
            cms.Items.Add(Item1)
        Next
        dgvDetail.Menu(cms)
        dgvDetail.IsUsedID = False
    End Sub

    ''' <summary>
    ''' IVB reuses the btnIVB click handler. PNC runs PM_BOMCheck over dgvDetail, naming the ItemID,
    ''' ColorID and ItemSize columns. PNO opens menu PN of module PM for the ItemID and ColorID of
    ''' the current detail row, with ItemSize1 set to 0.
    ''' </summary>
    Private Sub mnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "IVB"
                btnIVB_Click(btnIVB, e)
            Case "PNC"
                With New PM_BOMCheck
                    .Grid = dgvDetail
                    .FItemID = "ItemID"
                    .FColorID = "ColorID"
                    .FItemSize = "ItemSize"
                    .Check()
                End With
            Case "PNO"
                Dim clsFR As New JS_MenuRun
                With clsFR
                    .ModuleID = "PM"
                    .MenuID = "PN"
                    .ItemID = CStr(dgvDetail.Item("ItemID", dgvDetail.CurrentCell.RowIndex).Value)
                    .ColorID = CStr(dgvDetail.Item("ColorID", dgvDetail.CurrentCell.RowIndex).Value)
                    .ItemSize1 = 0
                    .IsThrilldown = True
                End With
                JS_TransOpen(clsFR)
        End Select
    End Sub

#End Region

#Region "Action"

    ''' <summary>
    ''' The new row's index in the bds view can differ from its index in _dt when the view is sorted
    ''' or filtered. That is why the position is looked up with JS_fViewIndex rather than taken as
    ''' the last index.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))

        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldDevPODate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiSOType.Value = 0
        nudiStatus.Value = 0
        ' The starting approval value follows MultiApproval's codes. With IsApp set it starts at
        ' 1, the value RL writes; without IsApp it starts at 2, the value AP writes.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsBorrow.Checked = True
        chkIsParentSO.Checked = False
        lblSQID.Text = ""
        lblSOID.Text = ""

        cmbProfileID.SelectedIndex = -1
        ' The profile is left blank unless exactly one profile is available, in which case it is
        ' chosen automatically.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' Details are loaded explicitly for the new id so that dgvDetail and the stamp refer to
        ' the new entry.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
    End Sub

    ''' <summary>
    ''' LockEntry can re-enable delete from CanDel, and LockCell then turns it off again if any
    ''' detail row is locked. This order must be kept.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        LockCell()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocumentID As String
        ' The document number is captured before Del, which removes the row and moves bds. The
        ' audit log then records the deleted document.
        _DocumentID = CStr(txtDocumentID.Text)

        If Del() Then
            JS_sAuditLog("SO", "Delete", _DocumentID, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Returns False and changes nothing if the stored procedure fails. On success, the row leaves
    ''' bds and AcceptChanges stops the deletion from staying pending in _dt.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False

        Dim Pos As Integer
        Pos = bds.Position

        Dim _asParameter() As String = {"@MRowID"}
        Dim _avParameter() As Object = {lblMRowID.Text}

        If JS_fExecuteNonQuery("SI_spSellingOrder_Del", _asParameter, _avParameter, True) Then
            Del = True

            bds.RemoveAt(Pos)
            _dt.AcceptChanges()

            ' When the last row is removed, the position steps back one; otherwise it stays on the
            ' row that moved up. For example, deleting index 4 of 5 leaves Count 4, so the
            ' position becomes 3. Deleting index 2 of 5 keeps position 2.
            If Pos = bds.Count Then
                bds.Position = Pos - 1
            ElseIf Pos > 0 Then
                bds.Position = Pos
            End If
        End If
    End Function

#End Region

End Class
