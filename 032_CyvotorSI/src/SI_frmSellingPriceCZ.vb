' Maintains selling-price documents, each made of a header (branch, organisation, price method,
' date range, memos, lock and approval state), a grid of item rows and a grid of object rows. Find
' loads the header list into the BindingSource bds, which drives the bound header controls, the
' list grid and the action bar; moving to another record or opening the detail tab reloads both
' grids through LoadDetail. Add, Copy and Edit put the action bar into an editing status, and the
' handlers treat any Status above 1 as editing. Saving runs the BefSave checks, then sends item
' rows, object rows and finally the header, all tagged with one fresh RowID as @SessionID. The
' status button, attachments, messages, printing and the item, object and file imports all act on
' the current MRowID.
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports Cyvotor.CZ.MenuCZ
Imports System.Data.SqlClient
Imports Cyvotor.ALL

Public Class SI_frmSellingPriceCZ
    Inherits JS_Form
    ''' <summary>
    ''' Organisation defaults; BaseID fills cmbOrglID on Add. StatusChanged replaces it with a new
    ''' instance on every status change.
    ''' </summary>
    Private _AP As New JS_APSetup
    ''' <summary>
    ''' Header rows returned by Find. Add, Copy, Undo and Del change this table directly, and bds
    ''' views it.
    ''' </summary>
    Private _dtList As New DataTable
    ''' <summary>
    ''' Item rows of the current header. LoadDetail, CFILoad and the import replace or merge into
    ''' it, and SaveDetail sends it.
    ''' </summary>
    Private _dtDetail As New DataTable
    ''' <summary>
    ''' Object rows of the current header. LoadDetail and CFOLoad fill it, and SaveObj sends it.
    ''' </summary>
    Private _dtObj As New DataTable
    ''' <summary>
    ''' Current-record source for every bound header control, so moving its Position changes
    ''' lblMRowID and triggers the detail reload.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' Replaced in Me_Load by an entry keyed on TransID. LockEntry and the status button read
    ''' approval and permission state from it.
    ''' </summary>
    Private _Entry As New JS_Entry(MenuID)
    ''' <summary>
    ''' Stays False until the first Activated pass has shown every tab; LockEntry does nothing
    ''' before then.
    ''' </summary>
    Private _ControlCreated As Boolean = False
    Private btnStatus As JS_StatusButton
    Private _IsCalculating As Boolean = False

#Region "Function Create Grid In dgvList"
    ''' <summary>
    ''' Sets up the read-only header list grid with its search panel. Both SQL fragments use alias
    ''' S, and the TransID value matches the one Save writes.
    ''' </summary>
    Private Sub Grid()
        Dim col As New JS_GridCol("SPM", dgvList)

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

            .SQLNoRow = "(S.IsLocked=0)"

            .SQLException = "(S.TransID='SPA')"
        End With

    End Sub
#End Region
#Region "Create Grid Detail"
    ''' <summary>
    ''' Sets up the editable item grid. Both item columns are combo columns filled by JS_sItemList,
    ''' and the grid bar is tied to this grid with RowID as its key.
    ''' </summary>
    Private Sub GridDetail()
        Dim col As New JS_GridCol(MenuID & "D", dgvDetail)

        With dgvDetail
            .AutoGenerateColumns = False
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With
        Dim PItemID As JS_GridColComboEx
        PItemID = dgvDetail.Columns("PItemID")
        JS_sItemList(PItemID, 11)

        Dim ItemID As JS_GridColComboEx
        ItemID = dgvDetail.Columns("ItemID")
        JS_sItemList(ItemID, 10)

        JS_GridBar1.DataGrid = dgvDetail
        JS_GridBar1.PKID = "RowID"

    End Sub
#End Region
#Region "Create Grid Obj"
    ''' <summary>
    ''' Sets up the editable object grid. Enter moves to the next cell, as it does in the item grid.
    ''' </summary>
    Private Sub GridObj()
        Dim col As New JS_GridCol("SPMO", dgvObj)

        With dgvObj
            .AutoGenerateColumns = False
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With


    End Sub
#End Region
#Region "Bind"
    ''' <summary>
    ''' Binds header controls to bds columns with formatting enabled. lblMRowID is bound first, and
    ''' its TextChanged handler reloads the detail grids whenever the current record changes.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldDate1.DataBindings.Add(New Binding("Value", bds, "Date1", True))
        cldDate2.DataBindings.Add(New Binding("Value", bds, "Date2", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbOrglID.DataBindings.Add(New Binding("Text", bds, "OrglID", True))
        cmbSPMID.DataBindings.Add(New Binding("Text", bds, "SPMID", True))
        lbliApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))

    End Sub
#End Region
#Region "LockEdit"
    ''' <summary>
    ''' Sets the action bar to 1 when the list has at least one record and to 0 when it is empty,
    ''' for example after the last row is deleted.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region
#Region "Me Control_xxx"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On first activation each tab is selected once, last to first, so every page has been
        ' shown before the user works. The list tab ends up selected and the flag then enables
        ' LockEntry.
        If _ControlCreated = False Then
            sptList.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 2
            SuperTabControl2.SelectedTabIndex = 1
            SuperTabControl2.SelectedTabIndex = 0
            SuperTabControl3.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0

            _ControlCreated = True
        End If
    End Sub

    ''' <summary>
    ''' Order matters: combo lists are filled before Bind so bound text has matching items, and the
    ''' grids are configured before data arrives. The Copy sub-item is added to the Add menu with
    ''' Ctrl+S, and the status button is built last.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Entry = New JS_Entry(TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        ComboAP.JS_sAPSystemList(cmbSPMID, "SPMID", "")
        Grid()
        GridDetail()
        GridObj()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)

        ButtonStatus()
    End Sub

    ''' <summary>
    ''' Ctrl+1 opens the list tab only when not editing, and Ctrl+2 always opens the detail tab.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    If Status > 1 Then
                        Exit Sub
                    End If
                    sptList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    sptList.SelectedTabIndex = 1
            End Select
        End If
    End Sub

    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While editing, the list tab cannot be selected; the selection bounces back to the detail
        ' tab. Outside editing, entering the detail tab reloads the grids for the current record
        ' and refreshes permissions.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then
            sptList.SelectedTabIndex = 1
        End If
        If sptList.SelectedTabIndex = 1 Then
            If Status > 1 Then
                Exit Sub
            End If

            LoadDetail(lblMRowID.Text, cmbSPMID.Text)
            LockEntry()
        End If
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        ' While editing, no reload happens, so the new ID assigned on Add or Copy does not reload
        ' the grids the user is filling. Otherwise the reload happens only when the detail tab is
        ' open.
        If Status > 1 Then
        Else
            If sptList.SelectedTabIndex = 0 Then Exit Sub
            LoadDetail(lblMRowID.Text, cmbSPMID.Text)
            LockEntry()
        End If
    End Sub


#End Region
#Region "dgvList_xxx"
    Private Sub dgvList_AdvMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        ' The advanced-find dialog supplies a second WHERE fragment that Find combines with the
        ' grid's own filter; the dialog is disposed on either result.
        Dim fm As New JS_frmAdvFind
        With fm
            .SearchID = MenuID

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        fm.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Clearing lblMRowID first stops the old record's detail from lingering. A session row limits
    ''' branches for this search under RowID; if it cannot be saved, nothing is queried. The result
    ''' replaces _dtList, is rebound to bds, the action bar and the grid, and LockEdit sets the bar
    ''' status from the new count.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""

        Dim sArr() As String
        With (New JS_Session)
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        sArr = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim iArr() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dtList = JS_fReturnDataTable("SI_spSellingPrice_Find", sArr, iArr, True)

        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds

        LockEdit()
    End Sub

    ''' <summary>
    ''' Loads both child grids for one header: items by MRowID, and objects by MRowID plus the
    ''' price-method code. The grid bar is pointed at the new item table.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String, ByVal _SPMID As String)
        Dim sArr() As String = {"@MRowID"}
        Dim iArr() As Object = {_MRowID}
        _dtDetail = JS_fReturnDataTable("SI_spSellingPriceDetail_Load", sArr, iArr, True)
        dgvDetail.DataSource = _dtDetail

        Dim sArr2() As String = {"@MRowID", "@SPMID"}
        Dim iArr2() As Object = {_MRowID, _SPMID}
        _dtObj = JS_fReturnDataTable("SI_spSellingPriceObj_Load", sArr2, iArr2, True)
        dgvObj.DataSource = _dtObj

        JS_GridBar1.Data = _dtDetail
    End Sub
#End Region
#Region "Entry"
    ''' <summary>
    ''' Adds the approval status button as a tab. Four of its sub-items are hidden when any exist.
    ''' Item clicks and expand changes both run ButtonStatus_Click, so either one ends with a
    ''' LockEntry refresh.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        sptList.Tabs.Add(btnStatus)
        With btnStatus
            If .SubItems.Count <= 0 Then Exit Sub
            .SubItems("mnuCL").Visible = False
            .SubItems("mnuOP").Visible = False
            .SubItems("mnuLK").Visible = False
            .SubItems("mnuUL").Visible = False

        End With

        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Dispatches on the clicked item's Tag. AP and RL set the approval value to 2 and 1 when
        ' _Entry.Update succeeds. AT and MSG open the attachment and message dialogs for the
        ' current MRowID after moving to the detail tab. Tags not listed only fall through to
        ' LockEntry.
        Select Case sender.Tag
            Case "AP"
                If _Entry.Update(1, 2) = True Then lbliApp.Text = 2
            Case "RL"
                If _Entry.Update(1, 1) = True Then lbliApp.Text = 1
            Case "AT"
                sptList.SelectedTabIndex = 1
                With New JS_frmFileEmbedList
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With

            Case "MSG"
                sptList.SelectedTabIndex = 1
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

        LockEntry()

    End Sub

    ''' <summary>
    ''' Pushes the current status and menu rights into _Entry, loads the entry for lblMRowID and
    ''' copies its approval value and delete/edit rights to the form. Delete and Edit call this
    ''' first so they act on fresh rights.
    ''' </summary>
    Private Sub LockEntry()
        If _ControlCreated = False Then Exit Sub
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            lbliApp.Text = .iApp
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit

        End With
    End Sub

#End Region

#Region "JS_ActionBar1_xxx"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Appends a blank row and moves bds onto it before setting values, so the assignments
        ' below land in the new row through the bindings. Status 2 is set before the new ID so
        ' lblMRowID_TextChanged skips its reload. The explicit LoadDetail then loads the grids for
        ' the new ID.
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbOrglID.Text = _AP.BaseID
        chkIsLocked.Checked = False
        lbliApp.Text = 2

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()

        End If

        LoadDetail(lblMRowID.Text, cmbSPMID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Copy duplicates every column of the current header into a new row, then gives it a new
        ' ID, today's date, unlocked state and approval value 2. JS_sDataCopy is applied to the
        ' loaded item and object tables keyed on RowID. A Deleted current row is refused because
        ' reading a deleted DataRow's values throws.
        Select Case Sender.Tag
            Case "Copy"
                sptList.SelectedTabIndex = 1
                If _dtList.Rows.Count <= 0 Then Exit Sub
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                Dim drN As DataRow = _dtList.NewRow
                For i As Integer = 0 To _dtList.Columns.Count - 1
                    drN(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dtList.Rows.Add(drN)
                bds.Position = Libs.JS_fViewIndex(bds, drN)

                JS_ActionBar1.Status = 2
                lbliApp.Text = 2
                txtDocumentID.Focus()
                cldDocumentDate.Value = Today
                chkIsLocked.Checked = False

                lblMRowID.Text = JS_NewID()

                JS_sDataCopy(_dtDetail, "RowID")
                JS_sDataCopy(_dtObj, "RowID")

        End Select

    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is read before Del, because removing the row moves bds and changes
        ' the bound text box.
        Dim str As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", str, 0)
            LockEdit()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current header on the server, then removes it locally and accepts the change so
    ''' the row is gone from _dtList. Worked example with 5 rows: deleting index 4 leaves Count 4,
    ''' so the position moves to 3; deleting index 2 keeps position 2, now the next record. Deleting
    ''' the only row gives Count 0 and position -1.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim i As Integer = bds.Position

        Dim sArr() As String = {"@MRowID"}
        Dim iArr() As Object = {lblMRowID.Text}

        If JS_fExecuteNonQuery("SI_spSellingPrice_Del", sArr, iArr, True) Then
            Del = True
            bds.RemoveAt(i)
            _dtList.AcceptChanges()

            If i = bds.Count Then
                bds.Position = i - 1
            ElseIf i > 0 Then
                bds.Position = i
            End If

        End If
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Refreshes rights before checking EditEnable, so an entry that cannot be edited stops
        ' here. Otherwise status 3 is set and both grids are reloaded before focus moves to the
        ' date.
        sptList.SelectedTabIndex = 1
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub

        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text, cmbSPMID.Text)
        cldDocumentDate.Focus()
    End Sub

    ''' <summary>
    ''' Header checks used before saving and before the first item row is added. VB Or evaluates all
    ''' three JS_fErrorPro calls, so every faulty combo is marked at once. Date1 later than Date2
    ''' fails, and equal dates pass. Each failure switches to the header tab.
    ''' </summary>
    Private Function BefDetail() As Boolean

        AP_Err.Clear()
        If _
       JS_fErrorPro(cmbOrglID, Status, "") Or _
       JS_fErrorPro(cmbSPMID, Status, "") Or _
       JS_fErrorPro(cmbBranchID, Status, "") _
       Then
            SuperTabControl2.SelectedTabIndex = 0
            Exit Function
        End If

        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Exit Function
        End If

        If cldDate1.Value > cldDate2.Value Then
            AP_Err.SetError(cldDate1, "Từ ngày phải nhỏ hơn Đến ngày.")
            AP_Err.SetError(cldDate2, "Từ ngày phải nhỏ hơn Đến ngày.")
            SuperTabControl2.SelectedTabIndex = 0
            Exit Function
        End If

        If Not ControlRequire() Then Exit Function
        Return True
    End Function

    ''' <summary>
    ''' AcceptChanges drops rows deleted in the item grid and marks the rest Unchanged, which
    ''' SaveDetail then re-marks as Added so every remaining row is sent. An empty item grid is
    ''' refused.
    ''' </summary>
    Private Function BefSave() As Boolean


        If Not BefDetail() Then
            Exit Function
        End If

        _dtDetail.AcceptChanges()

        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If


        If Not RequiredCell() Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Only a last row whose ItemID is blank reaches the checks. With 3 rows, rows 0 and 1 are
    ''' skipped; row 2 is checked only if its ItemID is empty, and it then gets an error on ItemID
    ''' and also on PItemID if that is blank.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim r As Boolean = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If Not JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") OrElse i <> .RowCount - 1 Then
                    Continue For
                End If

                If JS_fIsNull(.Item("PItemID", i).Value, "").Equals("") Then
                    .Item("PItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    r = False
                End If

                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                    .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập."
                    r = False
                End If

            Next
        End With
        Return r
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail() Then Exit Sub
        If Not SaveObj() Then Exit Sub
        Dim At As Byte = Status

        If Save() Then
            LoadDetail(lblMRowID.Text, cmbSPMID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(At = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub
#End Region

#Region "Function Save"
    ''' <summary>
    ''' Writes the header in one transaction with a single stored-procedure call. TransID is fixed
    ''' to SPA, and iApp is converted from the label text, so non-numeric text fails and is
    ''' reported. Rollback is wrapped because Trans is still Nothing if Open failed. bds.EndEdit
    ''' runs only after a commit.
    ''' </summary>
    Private Function Save() As Boolean
        Save = False
        Dim cmd As New SqlCommand, Cnn As New SqlConnection(AP_Code.CNN)
        Dim Trans As SqlTransaction = Nothing

        Try
            Cnn.Open()
            Trans = Cnn.BeginTransaction("A")
            With cmd
                .Connection = Cnn
                .CommandTimeout = 0
                .Transaction = Trans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "SI_spSellingPrice_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@Date1", cldDate1.Value)
                .Parameters.AddWithValue("@Date2", cldDate2.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)

                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@SPMID", cmbSPMID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", "SPA")
                .Parameters.AddWithValue("@iApp", CByte(lbliApp.Text))
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            Trans.Commit()
            bds.EndEdit()
            Save = True

        Catch ex As Exception
            Try : Trans.Rollback() : Catch : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
#End Region

    ''' <summary>
    ''' RejectChanges removes rows added since the last accept and restores edited values, then the
    ''' grids and bar status are reloaded for the restored current record.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges()
        LoadDetail(lblMRowID.Text, cmbSPMID.Text)
        LockEdit()
    End Sub

    ''' <summary>
    ''' Runs on every status change. The form forces the detail tab while editing, and disables the
    ''' list grid unless CloseButton is true. The import buttons and grid bar are enabled only when
    ''' CloseButton is false.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        If Status > 1 Then
            sptList.SelectedTabIndex = 1
        End If
        dgvList.Enabled = CloseButton

        dgvDetail.AllowUserToAddRows = False
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext


        btnExcel.Enabled = Not CloseButton
        btnCFI.Enabled = Not CloseButton
        btnCFO.Enabled = Not CloseButton


        JS_GridBar1.Enabled = Not CloseButton

    End Sub

#Region "JS_ActionBar1_Print"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Print(TransID)
    End Sub

    ''' <summary>
    ''' Builds a document list under RowID and prints it. On the detail tab it holds the current
    ''' MRowID. On the list tab it adds the MRowID of each row that has a selected cell in the
    ''' DocumentID column, so selecting three such cells prints three documents. The list is deleted
    ''' after JS_PrintCZ returns.
    ''' </summary>
    Private Sub Print(ByVal _PrintID As String)
        Dim dm As New AP_DocumentList
        With dm
            .SessionID = RowID
            If sptList.SelectedTabIndex = 1 Then
                .RowAdd(lblMRowID.Text)
            Else
                With dgvList
                    For i As Integer = 0 To .SelectedCells.Count - 1
                        If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                            dm.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)

                        End If
                    Next

                End With


            End If

            .Save()
        End With


        Dim mr As New JS_MenuRun
        With mr
            .ModuleID = "SI"
            .MenuID = _PrintID
            .SessionID = RowID
            .CanPrt = CanPrt
        End With

        JS_PrintCZ(mr)
        dm.Del()
    End Sub
#End Region

#Region "Function SaveDetail"
    Private Function SaveDetail() As Boolean
        SaveDetail = False
        Dim cmdIns As New SqlCommand
        Dim cmdUpd As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter


        Try

            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtDetail.Rows.Count - 1

                If _dtDetail.Rows(i).RowState = DataRowState.Deleted Then
                    Continue For
                End If

                If _dtDetail.Rows(i).RowState = DataRowState.Unchanged Then
                    _dtDetail.Rows(i).SetAdded()
                End If

                _dtDetail.Rows(i)("iRow") = i + 1
                _dtDetail.Rows(i).EndEdit()
            Next

            If Cnn.State <> ConnectionState.Open Then Cnn.Open()

            ''Thêm chi tiết
            da.InsertCommand = cmdIns

            With da.InsertCommand
                .Connection = Cnn
                .CommandTimeout = 0
                .CommandType = 4
                .Parameters.Clear()
                .CommandText = "SI_spSellingPriceDetailTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@PItemID", SqlDbType.VarChar, 30, "PItemID")
                .Parameters.Add("@ItemID", SqlDbType.VarChar, 30, "ItemID")
                .Parameters.AddWithValue("@ColorID", "ZZZ")
                .Parameters.AddWithValue("@ItemSize", 0)
                .Parameters.AddWithValue("@InvQty", 0)
                .Parameters.AddWithValue("@VolQty", 0)
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@VolUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.AddWithValue("@IsVolPrice", 0)
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")

                .Parameters.AddWithValue("@SessionID", RowID)

            End With

            da.UpdateCommand = da.InsertCommand

            Dim dtMD As DataTable
            dtMD = _dtDetail.GetChanges(DataRowState.Added Or DataRowState.Modified)

            If Not dtMD Is Nothing Then
                da.Update(dtMD)
            End If

            SaveDetail = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
        End Try
    End Function
#End Region

#Region "Function SaveObj"
    ''' <summary>
    ''' Same pattern as SaveDetail for object rows, without row numbering. Deleted rows are left out
    ''' of GetChanges and never reach the server.
    ''' </summary>
    Private Function SaveObj() As Boolean
        SaveObj = False
        Dim cmdIns As New SqlCommand
        Dim cmdUpd As New SqlCommand
        Dim Cnn As New SqlConnection(AP_Code.CNN)
        Dim da As New SqlDataAdapter


        Try

            dgvObj.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtObj.Rows.Count - 1

                If _dtObj.Rows(i).RowState = DataRowState.Deleted Then
                    Continue For
                End If

                If _dtObj.Rows(i).RowState = DataRowState.Unchanged Then
                    _dtObj.Rows(i).SetAdded()
                End If

                _dtObj.Rows(i).EndEdit()
            Next

            If Cnn.State <> ConnectionState.Open Then Cnn.Open()

            ''Thêm chi tiết
            da.InsertCommand = cmdIns

            With da.InsertCommand
                .Connection = Cnn
                .CommandTimeout = 0
                .CommandType = 4
                .Parameters.Clear()
                .CommandText = "SI_spSellingPriceObjTmp_Save"
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@ObjectID", SqlDbType.VarChar, 30, "ObjectID")


                .Parameters.AddWithValue("@SessionID", RowID)

            End With

            da.UpdateCommand = da.InsertCommand

            Dim dtMD As DataTable
            dtMD = _dtObj.GetChanges(DataRowState.Added Or DataRowState.Modified)

            If Not dtMD Is Nothing Then
                da.Update(dtMD)
            End If

            SaveObj = True

        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            Cnn.Close()
            Cnn.Dispose()
        End Try
    End Function
#End Region

    Private Sub DataAddRow()
        JS_sDataAddRow(_dtDetail)
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles dgvDetail.CellValueChanged
        ' Reacts only while editing. When an item is chosen, its name, unit and item flags are
        ' copied from the combo's selected entry into the same row. No selection (index -1) leaves
        ' the row unchanged.
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .Columns(e.ColumnIndex).Name
                Case "ItemID"
                    Dim cmb As JS_GridColComboEx
                    cmb = .Columns(e.ColumnIndex)
                    If cmb.SelectedIndex < 0 Then Exit Select

                    .Item("ItemName", e.RowIndex).Value = cmb.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = cmb.ColValue("InvUMID")

                    .Item("iItem", e.RowIndex).Value = cmb.ColValue("iItem")
                    .Item("IsColor", e.RowIndex).Value = cmb.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = cmb.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = cmb.ColValue("IsFixedFactor")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Appends a new blank item row once the last row has an ItemID. The DBNull test comes first so
    ''' the string comparison never sees a DBNull.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub

            If .Item("ItemID", e.RowIndex).Value Is DBNull.Value OrElse .Item("ItemID", e.RowIndex).Value = "" Then
                Exit Sub
            End If

            DataAddRow()
        End With
    End Sub

    ''' <summary>
    ''' When editing starts on an empty grid, the header must pass BefDetail before the first row is
    ''' created. The Enter handler below does the same for keyboard focus.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub

        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub

        If dgvDetail.RowCount >= 1 Then Exit Sub
        If BefDetail() = False Then Exit Sub
        DataAddRow()
    End Sub

    Private Sub cmbSPMID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSPMID.SelectedIndexChanged
        ' Shows the name column (index 1) of the selected price method.
        txtObjectName.Text = cmbSPMID.ColValue(1)

    End Sub

    Private Sub btnCFI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFI.Click
        With New AL_frmItemSelected
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                CFILoad(.RowID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds rows chosen in the item picker, fetched by the picker's session ID. Merge without
    ''' preserving changes appends them, or overwrites matching rows if the table has a primary key.
    ''' An empty result leaves the grid unchanged.
    ''' </summary>
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("SI_spSellingPriceDetail_CFI", {"@SessionID"}, {_SessionID}, True)
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub
        _dtDetail.Merge(dt, False)
        dgvDetail.DataSource = _dtDetail
        JS_GridBar1.Data = _dtDetail
    End Sub

    Private Sub btnCFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCFO.Click
        With New AL_frmObjectSelected
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                CFOLoad(.RowID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as CFILoad for object rows. EnterMode is reapplied after rebinding.
    ''' </summary>
    Private Sub CFOLoad(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("SI_spSellingPriceObj_CFO", {"@SessionID"}, {_SessionID}, True)
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub
        _dtObj.Merge(dt, False)
        dgvObj.DataSource = _dtObj
        dgvObj.EnterMode = JS_Grid.EnterModeValue.MoveNext
    End Sub

#Region "Import Excel Finished"
    ''' <summary>
    ''' After a confirmed import, the item table is replaced, not merged, by the rows the server
    ''' returns for JS_OutputName. The grid and grid bar are rebound to the new table.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using dlg As New JS_frmImport(MenuID)
        With dlg
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _dtDetail = JS_fReturnDataTable("SI_spSellingPriceDetail_Imp", {"@OutputName"}, {JS_OutputName}, True)
                dgvDetail.DataSource = _dtDetail
                JS_GridBar1.Data = _dtDetail

            End If
        End With
        End Using
    End Sub
#End Region


End Class
