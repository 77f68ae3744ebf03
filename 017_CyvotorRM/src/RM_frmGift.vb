' Maintains gift records: a master list with a date range, branch and two memos, plus two detail
' grids (items and objects) tied to the selected master ID. Load sets up the branch combo and the
' three grids, runs the list search and binds the header controls to the list's binding source.
' Moving through the list changes lblMRowID, which reloads the detail grids only while in view
' mode on the detail tab. Save runs in a fixed order: header fields are copied and checked, the
' item rows are checked, then items, objects and finally the master are saved under one shared
' session ID.
Imports Cyvotor.Libs
Public Class RM_frmGift
    Dim _AP As New JS_APSetup
    Dim _List As New RM_clsGift
    Dim _Item As New RM_clsGiftItem
    Dim _Obj As New RM_clsGiftObj
    Private _ControlCreated As Boolean

#Region "Grid"
    Private Sub GridList()


        dgvList.Dock = DockStyle.Fill
        ' The column layout is looked up by MenuID; the item and object grids add the suffixes "I"
        ' and "O" so each grid gets its own layout.
        Dim ColClosed As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLNoRow = ""
        End With

    End Sub

    Private Sub GridItem()
        dgvItem.Dock = DockStyle.Fill
        Dim ColClosed As New JS_GridCol(MenuID & "I", dgvItem)
        With dgvItem
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
        End With
        Dim Col As JS_GridColComboEx
        Col = CType(dgvItem.Columns("ItemID"), JS_GridColComboEx)
        ' Fills the ItemID combo column's choice list; dgvItem_CellValueChanged later reads
        ' ItemName and InvUMID from this list.
        DataLoad.JS_sItemList(Col, 2)
    End Sub
    Private Sub GridObj()
        dgvObj.Dock = DockStyle.Fill
        Dim ColClosed As New JS_GridCol(MenuID & "O", dgvObj)
        With dgvObj
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            .ReadOnly = False
            .CreatePanel()
        End With
    End Sub
#End Region

    Private Sub Bind()
        ' Every header control reads from _List.BindSource, so changing its Position, as Add and
        ' Delete do, changes lblMRowID and fires lblMRowID_TextChanged.
        Me.lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        Me.cldDate1.DataBindings.Add(New Binding("Value", _List.BindSource, "Date1", True))
        Me.cldDate2.DataBindings.Add(New Binding("Value", _List.BindSource, "Date2", True))
        Me.cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        Me.txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        Me.txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))

    End Sub

#Region "Lock Edit"
    ''' <summary>
    ''' Any loaded row gives View status; an empty list gives NoData.
    ''' </summary>
    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then
            JS_ActionBar1.Status = JS_eStatus.View
            Exit Sub
        End If
        JS_ActionBar1.Status = JS_eStatus.NoData
    End Sub
#End Region

#Region "Tác vụ"

    Private Sub Find()
        _List.SessionID = RowID
        ' Loads the list with the search bar's current SQLWhere filter, keyed by the form's RowID
        ' as session, then rebinds the grid and action bar and resets the status.
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub DetailLoad()

        ' Both detail sets are reloaded for whatever ID the label shows; for a new record this is
        ' the fresh ID, which gives empty detail grids.
        _Item.MRowID = lblMRowID.Text : _Item.DataLoad()
        dgvItem.DataSource = _Item.DataList
        _Obj.MRowID = lblMRowID.Text : _Obj.DataLoad()
        dgvObj.DataSource = _Obj.DataList
    End Sub

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs only on the first activation: each tab is selected once before returning to the
        ' list tab, and selecting list tab 1 also triggers DetailLoad through
        ' sptList_SelectedTabChanged when not editing.
        If Not _ControlCreated Then

            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 0

            sptList.SelectedTabIndex = 0

            _ControlCreated = True
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call JS_sAPBranchList(cmbBranchID, "", False, True)

        GridList() : GridItem() : GridObj()
        dgvList.Find()
        Bind()

    End Sub

#End Region

#Region "Hàm"

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        With _List
            ' A new session ID is made on every save attempt and copied to _Item and _Obj below,
            ' so all three saves share it.
            .SessionID = JS_NewID() : .MRowID = lblMRowID.Text
            .Date1 = cldDate1.Value : .Date2 = cldDate2.Value

            .BranchID = cmbBranchID.Text : .MemoVN = txtMemoVN.Text : .MemoEG = txtMemoEG.Text
            .iSave = Status
        End With
        With _Item
            .SessionID = _List.SessionID : .MRowID = _List.MRowID
        End With
        With _Obj
            .SessionID = _List.SessionID : .MRowID = _List.MRowID
        End With
        ' Or, not OrElse, so both checks run even when the first one already fails.
        If JS_fErrorPro(cmbBranchID, Status, "") Or
           JS_fErrorPro(txtMemoVN, Status, "") Then Return False

        ' Rejects a range that ends before it starts; e.g. Date1 on the 10th and Date2 on the 9th
        ' give a difference of -1.
        If DateDiff(DateInterval.Day, cldDate1.Value, cldDate2.Value) < 0 Then
            AP_Err.SetError(cldDate1, "Từ ngày phải <= Đến ngày")
            AP_Err.SetError(cldDate2, "Từ ngày phải <= Đến ngày")
            Return False
        End If
        Return True
    End Function

#End Region

#Region "DataGridView"
    Private Sub dgvList_FindClick() Handles dgvList.FindClick
        Call Find()
    End Sub
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub sptList_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While Status is above 1 (an editing state), the list tab cannot be reopened and the
        ' selection is forced back to the detail tab.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then
            sptList.SelectedTabIndex = 1
        End If
        If sptList.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            sptMaster.SelectedTabIndex = 0
            Call DetailLoad()
        End If
    End Sub

#End Region

    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        ' Kept in sync on every change; details reload only in view mode and only on the detail
        ' tab, so browsing on the list tab does not query details for each row.
        _List.MRowID = lblMRowID.Text
        If Status > 1 Then Exit Sub
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        Call DetailLoad()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' The new row's index in the view can differ from its index in the table when the view is
        ' sorted or filtered, so the position is looked up from the row itself.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))

        ' Status is set before the new ID is written, so lblMRowID_TextChanged exits early and
        ' DetailLoad is called here instead.
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID() : cldDate1.Value = Today : cldDate2.Value = Today

        DetailLoad()
        cldDate1.Focus()
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' When the fetched record is locked, delete and edit are disabled on the action bar.
        _List.DataGet(lblMRowID.Text)
        If _List.IsLocked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim Pos As Integer = _List.BindSource.Position
        Dim DelID As String = lblMRowID.Text
        _List.MRowID = lblMRowID.Text

        If _List.DataDel() Then
            _List.BindSource.RemoveAt(Pos) : LockEdit()
            ' Repositions after removal: deleting the last of 3 rows (Pos 2, count now 2) moves to
            ' index 1; deleting index 1 stays at 1; deleting index 0 leaves the position
            ' unchanged.
            If Pos = _List.BindSource.Count Then
                _List.BindSource.Position = Pos - 1
            ElseIf Pos > 0 Then
                _List.BindSource.Position = Pos
            End If
            ' The ID was captured before the removal, because the label then shows the next row's
            ' ID.
            Call JS_sAuditLog(MenuID, "Delete", DelID, 0)
        End If

    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        _List.DataGet(lblMRowID.Text)
        If _List.IsLocked Then
            JS_ActionBar1.DelEnable = False
            JS_ActionBar1.EditEnable = False
        End If
        ' EditEnable may have just been cleared by the lock check, so edit mode is entered only
        ' for records that are not locked.
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        DetailLoad()
        JS_ActionBar1.Status = JS_eStatus.Edit : txtMemoVN.Focus()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        _List.MRowID = lblMRowID.Text
        _List.DataPrint()
    End Sub

    Private Sub JS_ActionBarList_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick

        If Not BefSave() Then Exit Sub
        ' Item rows are checked only after the header passes; nothing is saved until both checks
        ' pass.
        If Not DetailCheck() Then Exit Sub
        ' Items and objects are saved before the master, and each failure stops the remaining
        ' saves.
        If Not _Item.DataSave() Then Exit Sub

        If Not _Obj.DataSave() Then Exit Sub
        With _List
            If .DataSave() Then
                _List.BindSource.EndEdit()
                ' IIf returns Object, hence the cast; Status is read before LockEdit switches the
                ' form back to view mode.
                Call JS_sAuditLog(MenuID, CType(IIf(Status = JS_eStatus.AddNew, "Add", "Edit"), String) _
                    , lblMRowID.Text, 0)
                LockEdit()
                DetailLoad()
            End If
        End With
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Entering an editing state always shows the detail tab with the master page selected.
        If Status > 1 Then sptList.SelectedTabIndex = 1 : sptMaster.SelectedTabIndex = 0
        dgvList.Enabled = CloseButton : btnVIP.Enabled = Not CloseButton
        If Status = JS_eStatus.Edit Then lblMRowID.Enabled = False
    End Sub

    Private Sub JS_ActionBarList_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards edits by reloading the list and details from the data source.
        Call Find() : DetailLoad()
    End Sub


    Private Sub dgvItem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellValueChanged
        ' Any error in this handler is swallowed by jumping to L1.
        On Error GoTo L1
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        If dgvItem.CurrentCell Is Nothing Then Exit Sub
        Dim nColName = dgvItem.Columns(e.ColumnIndex).Name
        With dgvItem
            Select Case nColName
                Case "ItemID"
                    Dim Col As JS_GridColComboEx
                    Col = CType(dgvItem.Columns(e.ColumnIndex), JS_GridColComboEx)
                    ' Only a real combo selection fills the row; the name and unit are copied from
                    ' the chosen entry into the same row.
                    If Col.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = Col.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = Col.ColValue("InvUMID")

            End Select
        End With

        Exit Sub
L1:
    End Sub

    Private Sub dgvItem_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvItem.CellValidated
        If dgvItem.ReadOnly Then Exit Sub
        With dgvItem
            ' Acts only on the last row: once it has an ItemID, a blank row is appended so the
            ' user can keep typing new items.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            With _Item
                Dim Table As DataTable = .DataList
                Call JS_sDataAddRow(Table)
                .DataList = Table
            End With
        End With
    End Sub

    Private Sub dgvItem_Click(sender As Object, e As EventArgs) Handles dgvItem.Click
        If dgvItem.ReadOnly Then Exit Sub
        ' When the grid is empty, clicking it adds a first blank row; dgvItem_Enter does the same
        ' on focus.
        If dgvItem.RowCount >= 1 Then Exit Sub

        With _Item
            Dim Table As DataTable = .DataList
            Call JS_sDataAddRow(Table)
            .DataList = Table
        End With
    End Sub

    Private Sub dgvItem_Enter(sender As Object, e As EventArgs) Handles dgvItem.Enter
        If dgvItem.ReadOnly Then Exit Sub
        If dgvItem.RowCount >= 1 Then Exit Sub

        With _Item
            Dim Table As DataTable = .DataList
            Call JS_sDataAddRow(Table)
            .DataList = Table
        End With
    End Sub


    Private Function DetailCheck() As Boolean
        DetailCheck = True
        With dgvItem
            Dim nRow As Integer
            .ErrorClear()
            For nRow = 0 To .RowCount - 1
                ' Checks every row except a trailing last row with no ItemID, which is the blank
                ' entry row added by dgvItem_CellValidated; an empty ItemID on any earlier row is
                ' flagged.
                If Not JS_fIsNull(.Item("ItemID", nRow).Value, "").Equals("") OrElse _
                    nRow <> .RowCount - 1 Then
                Else
                    Continue For
                End If

                If JS_fIsNull(.Item("ItemID", nRow).Value, "").Equals("") Then
                    .Item("ItemID", nRow).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("ItemID").Visible = True
                    DetailCheck = False
                End If
                ' A quantity of zero or below is flagged, and the column is made visible so the
                ' error can be seen.
                If .Item("InvQty", nRow).Value <= 0 Then
                    .Item("InvQty", nRow).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("InvQty").Visible = True
                    DetailCheck = False
                End If

            Next
        End With
        ' On failure the second detail tab is shown so the flagged cells are on screen.
        If Not DetailCheck Then sptDetail.SelectedTabIndex = 1
    End Function

    Private Sub btnVIP_Click(sender As Object, e As EventArgs) Handles btnVIP.Click
        Dim frmChild As New RM_frmGiftObj
        With frmChild
            .ObjData = _Obj.DataList
            ' On OK the object grid is rebound to _Obj.DataList so it shows the list as it now
            ' stands.
            If .ShowDialog(Me) = DialogResult.OK Then
                dgvObj.DataSource = _Obj.DataList
            End If
        End With
        frmChild.Dispose()
    End Sub
End Class
