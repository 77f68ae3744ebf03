Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Partial Public Class IV_frmIERequired
    Inherits JS_Form

#Region "Create form"
    ''' <summary>
    ''' Sets up the read-only document list. SQLNoRow picks the default filter from the setup's
    ''' OpenListID: "01" gives today's documents, "02" gives the setup's period, and any other value
    ''' matches only an empty DocumentID. SQLException is added for every search and is also reused
    ''' by the drill-down in Me_Activated. Single quotes in values are doubled before they go into
    ''' the SQL text.
    ''' </summary>
    Private Sub Grid()
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' Example: with OpenListID "02" and PeriodID "P1", the filter becomes
            ' (V.PeriodID='P1').
            Select Case _AP.OpenListID
                Case "01" : .SQLNoRow = "(V.DocumentDate=" & JS_fCDate(Today) & ")"
                Case "02" : .SQLNoRow = "(V.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                Case Else : .SQLNoRow = "(V.DocumentID='')"
            End Select
            .SQLException = "(V.TransID='" & Replace(TransID, "'", "''") & "')"
            ' When iPri is above 1, the list is narrowed to documents created by the current user,
            ' on top of the transaction filter.
            If iPri > 1 Then .SQLException &= " AND (V.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
        End With
    End Sub

    ''' <summary>
    ''' Sets up the editable detail grid, with a summary bar and Enter moving to the next cell. The
    ''' ItemID, ColorID and StoreID combo columns are looked up by name after the grid is set up, so
    ''' those column names must exist in its layout.
    ''' </summary>
    Private Sub GridDetail()
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .IsViewUM = True
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        DataLoad.JS_sItemList(CType(dgvDetail.Columns("ItemID"), JS_GridColComboEx), 4)
        ComboCF.JS_sCFColorList(CType(dgvDetail.Columns("ColorID"), JS_GridColComboEx), "", True)
        ComboCF.JS_sCFStoreList(CType(dgvDetail.Columns("StoreID"), JS_GridColComboEx), "", False, True, True)
    End Sub

    ''' <summary>
    ''' Binds header controls to the current row of _List.BindSource, so moving the list position
    ''' refreshes them. Because lblMRowID is bound, a change of row raises lblMRowID_TextChanged,
    ''' which refreshes permissions and the detail lines.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", _List.BindSource, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", _List.BindSource, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", _List.BindSource, "DocumentDate", True))
        cldExpectDate.DataBindings.Add(New Binding("Value", _List.BindSource, "ExpectDate", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", _List.BindSource, "ExecutorID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", _List.BindSource, "BranchID", True))
        cmbRQTransID.DataBindings.Add(New Binding("Text", _List.BindSource, "RQTransID", True))
        cmbIVTransID.DataBindings.Add(New Binding("Text", _List.BindSource, "IVTransID", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", _List.BindSource, "ProfileID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", _List.BindSource, "MemoEG", True))
        txtDevShipper.DataBindings.Add(New Binding("Text", _List.BindSource, "DevShipper", True))
        txtDevReceiver.DataBindings.Add(New Binding("Text", _List.BindSource, "DevReceiver", True))
    End Sub

    ''' <summary>
    ''' The action bar gets status 1 (browse with a record) when the list has rows and status 0 when
    ''' it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub
#End Region

#Region "Load"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Runs only on the first activation: each tab strip is switched to its second tab and
        ' back, so both tabs have been shown once before use.
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
        ' Drill-down happens only while browsing and only when MenuRun is flagged. The flag is
        ' cleared first so later activations do not search again. The search combines the normal
        ' list filter with the requested MRowID, and the detail tab is then opened.
        If Status > 1 OrElse MenuRun Is Nothing OrElse Not MenuRun.IsThrilldown Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Find(" WHERE " & dgvList.SQLException & " AND (V.MRowID='" & Replace(MenuRun.RowID, "'", "''") & "')")
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Helper objects for the transaction, entry state and stamp are built from TransID first,
    ''' because later handlers use them. Combos are filled before the grids are built and searched,
    ''' and Bind comes last.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        _List.MenuAllow = MenuAllow

        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPUserList(cmbExecutorID)
        ComboAP.JS_sAPTransList(cmbRQTransID, "")
        ComboAP.JS_sAPTransList(cmbIVTransID)
        DataLoad.JS_sObjectList(cmbObjectID, 2, 0)

        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While adding or editing (Status above 1), the list tab cannot be selected and is forced
        ' back to the detail tab. When browsing, opening the detail tab loads the current
        ' document's lines.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblMRowID.TextChanged
        ' During add or edit the row ID is written by the code itself, so the handler stops here
        ' and does not reload lines that are being edited.
        If Status > 1 Then Exit Sub
        LockEntry()
        ' Entry permissions follow every row change, but lines are loaded only when the detail tab
        ' is visible.
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Loads the entry state for the current MRowID and copies its delete and edit rights to the
    ''' action bar. Delete is turned off when iStatus is above 0, even if CanDel allows it.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
            If .iStatus > 0 Then JS_ActionBar1.DelEnable = False
        End With
    End Sub

    ''' <summary>
    ''' The grid builds SQLWhere from its search bar. Find then reloads the list with that filter.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' lblMRowID is cleared before the reload, so the bound row that follows raises a text change
    ''' and refreshes permissions. The grid and the action bar are then pointed at the reloaded
    ''' BindSource.
    ''' </summary>
    Private Sub Find(ByVal _Where As String)
        lblMRowID.Text = ""
        _List.DataLoad(_Where)
        dgvList.DataSource = _List.BindSource
        JS_ActionBar1.BindingBar = _List.BindSource
        LockEdit()
    End Sub

    ''' <summary>
    ''' The master is given the row ID before the detail loads from it. The stamp read here is kept
    ''' in lblStampID, and BefSave compares it when saving an edit.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _List.MRowID = _MRowID
        _Detail.Master = _List
        _Detail.DataLoad()
        dgvDetail.DataSource = _Detail.DetailList
        _Stamp.MRowID = _MRowID
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "ActionBar"
    ''' <summary>
    ''' Appends a blank header row and moves BindSource to it through its view index, since sorting
    ''' or filtering may show the new row at another position. Defaults are then written: a new ID,
    ''' today's dates and the user's branch. The profile is preselected only when exactly one
    ''' exists. LoadDetail for the new ID then gives an empty line list.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldExpectDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbProfileID.SelectedIndex = -1
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    ''' <summary>
    ''' The document number is read before the row is removed, because the bound textbox shows
    ''' another row afterwards and the audit log needs this number.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocID As String = txtDocumentID.Text
        _List.MRowID = lblMRowID.Text
        ' If the stored delete fails, nothing is removed from the screen. On success,
        ' AcceptChanges drops the removal from the pending changes, so a later Undo
        ' (RejectChanges) cannot bring the row back.
        If Not _List.DataDel() Then Exit Sub
        _List.BindSource.RemoveCurrent()
        _List.DataList.AcceptChanges()
        LockEdit()
        JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub

    ''' <summary>
    ''' Switches to the detail tab and re-reads the entry rights. Edit mode (Status 3) is entered
    ''' only when editing is allowed, and the lines are reloaded at that point.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        cldDocumentDate.Focus()
    End Sub

    ''' <summary>
    ''' Checks the header before any lines are picked or saved. All three checks run before their
    ''' results are combined, so every empty control gets its error mark. On failure the header tab
    ''' is shown. The date check comes next, and ControlRequire gives the final result.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        Dim b1 As Boolean = JS_fErrorPro(cmbBranchID, Status, "")
        Dim b2 As Boolean = JS_fErrorPro(cmbRQTransID, Status, "")
        Dim b3 As Boolean = JS_fErrorPro(cmbIVTransID, Status, "")
        If b1 OrElse b2 OrElse b3 Then sptMaster.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then sptMaster.SelectedTabIndex = 0 : Return False
        Return ControlRequire()
    End Function

    ''' <summary>
    ''' Checks every line, not only the first bad one, and marks each failing cell. A line with no
    ''' ItemID is allowed only as the last row, which is the blank line DataAddRow keeps at the end.
    ''' Continue For skips that row's StoreID and InvQty checks too. Hidden StoreID or InvQty
    ''' columns are made visible so their error marks can be seen.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        Dim r As Boolean = True
        With dgvDetail
            .ErrorClear()
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then
                    If i = .RowCount - 1 Then Continue For
                    .Item("ItemID", i).ErrorText = "Ô này bắt buộc nhập." : r = False
                End If
                If JS_fIsNull(.Item("StoreID", i).Value, "").Equals("") Then
                    .Item("StoreID", i).ErrorText = "Ô này bắt buộc nhập." : .Columns("StoreID").Visible = True : r = False
                End If
                If .Item("InvQty", i).Value = 0 Then
                    .Item("InvQty", i).ErrorText = "Ô này bắt buộc nhập." : .Columns("InvQty").Visible = True : r = False
                End If
            Next
        End With
        Return r
    End Function

    ''' <summary>
    ''' Runs the header checks, requires at least one line, then checks the lines. For an edit
    ''' (Status 3), the stamp loaded with the document must still match the stored one. If it
    ''' differs, the document has been saved by someone else in the meantime, and the save is
    ''' refused.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If
        If Not RequiredCell() Then Return False
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If String.Compare(_Stamp.StampGet(), lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' With manual numbering, the document number only has to be filled in. An edit keeps its
    ''' existing number. Otherwise JS_Automatic builds a number from the branch, object, transaction
    ''' and date. The number goes to the textbox and the automatic text to its Tag, which is saved
    ''' with the header. If no number can be made, both are cleared and the save stops.
    ''' </summary>
    Private Function AutoID() As Boolean
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        If Status = 3 Then Return True
        With New JS_Automatic
            .BranchID = cmbBranchID.Text
            .iData = 1
            .TransID = TransID
            .ObjectID = cmbObjectID.Text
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

    ''' <summary>
    ''' Steps run in a fixed order: validation, line save, numbering, duplicate-number check, and
    ''' then the header copied from the controls and saved. iApp is 1 when the transaction uses
    ''' approval and 2 otherwise.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        _Detail.Master = _List
        ' The lines are staged under the document's session; the header save moves them.
        If Not _Detail.DataSave() Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        With _List
            .MRowID = lblMRowID.Text
            .DocumentID = txtDocumentID.Text
            .DocumentDate = cldDocumentDate.Value
            .ExpectDate = cldExpectDate.Value
            .ObjectID = cmbObjectID.Text
            .ExecutorID = cmbExecutorID.Text
            .BranchID = cmbBranchID.Text
            .TransID = TransID
            .RQTransID = cmbRQTransID.Text
            .IVTransID = cmbIVTransID.Text
            .ProfileID = cmbProfileID.Text
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .DevShipper = txtDevShipper.Text
            .DevReceiver = txtDevReceiver.Text
            .AutomaticText = JS_fIsNull(txtDocumentID.Tag, "")
            .iApp = IIf(_Trans.IsApp, 1, 2)
            .iStatus = _Entry.iStatus
            .iSave = Status
        End With
        ' Status is copied before the header save, so the audit entry says Add or Edit according
        ' to the mode the save started in.
        Dim _Status As Byte = Status
        If Not _List.DataSave() Then Exit Sub
        ' After a successful save, the pending edit is committed to the binding. The lines and the
        ' stamp are then reloaded from storage.
        _List.BindSource.EndEdit()
        LoadDetail(lblMRowID.Text)
        LockEdit()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0)
    End Sub

    ''' <summary>
    ''' Drops all pending header changes, refreshes the action bar state and reloads the lines from
    ''' storage.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        _List.DataList.RejectChanges()
        LockEdit()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The setup and transaction settings are re-read on every mode change. The list grid is
        ' enabled, and the line-picking buttons disabled, according to CloseButton. The truck
        ' dialog is available only while browsing. btnID follows CanEdit while browsing, is
        ' enabled when adding and disabled when editing. The document number is locked for
        ' automatic numbering and for edits.
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then sptList.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvDetail.AllowUserToAddRows = False
        btnSelect.Enabled = Not CloseButton
        btnLoad.Enabled = Not CloseButton
        mnuDelZero.Enabled = Not CloseButton
        btnTruck.Enabled = Status = 1
        btnID.Enabled = IIf(Status = 1, CanEdit, Status = 2)
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes the document IDs to print into a list saved under this form's RowID session. From the
    ''' detail tab only the current document is added. From the list tab, each selected DocumentID
    ''' cell adds its row's MRowID, so cells selected in other columns add nothing. The session list
    ''' is deleted after printing.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        Dim _DL As New ALL.AP_DocumentList
        _DL.SessionID = RowID
        If sptList.SelectedTabIndex = 1 Then
            _DL.RowAdd(lblMRowID.Text)
        Else
            With dgvList
                For i As Integer = 0 To .SelectedCells.Count - 1
                    If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then _DL.RowAdd(.Item("MRowID", .SelectedCells(i).RowIndex).Value)
                Next
            End With
        End If
        _DL.Save()
        Dim _Run As New JS_MenuRun
        With _Run
            .MenuID = TransID : .ReportID = TransID
            .SessionID = _DL.SessionID
            .EntryID = lblMRowID.Text
            .CanPrt = CanPrt
        End With
        CZ.MenuCZ.JS_PrintCZ(_Run)
        _DL.Del()
    End Sub
#End Region

#Region "Chi tiết"
    ''' <summary>
    ''' Picks lines from the documents of the request's source transaction: purchase orders (PO),
    ''' selling orders (SO), finished goods (PF) or materials of production orders; IR receives and
    ''' IS issues.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
        ' The header must be valid first. The picker form depends on the request transaction and
        ' on whether this is IR or another transaction. Example: RQTransID "SO" with TransID "IR"
        ' opens IV_frmIERequiredSOR, and its chosen RowID is then loaded by DataSOSR. Any code
        ' other than PO, SO or PF opens a materials form and loads through DataPMG. The form is
        ' held as Object, so its members are reached by late binding.
        If Not BefDetail() Then Exit Sub
        Dim _IsIR As Boolean = TransID.Equals("IR")
        Dim _Frm As Object
        Select Case cmbRQTransID.Text
            Case "PO" : If _IsIR Then _Frm = New IV_frmIERequiredPOR Else _Frm = New IV_frmIERequiredPOS
            Case "SO" : If _IsIR Then _Frm = New IV_frmIERequiredSOR Else _Frm = New IV_frmIERequiredSOS
            Case "PF" : If _IsIR Then _Frm = New IV_frmIERequiredPMRF Else _Frm = New IV_frmIERequiredPMSF
            Case Else : If _IsIR Then _Frm = New IV_frmIERequiredPMRM Else _Frm = New IV_frmIERequiredPMSM
        End Select
        _Frm.MenuAllow = MenuAllow
        _Frm.RQTransID = cmbRQTransID.Text
        _Frm.RQTransName = cmbRQTransID.ColValue(1)
        _Frm.BranchID = cmbBranchID.Text
        _Frm.ObjectID = cmbObjectID.Text
        ' The materials issue form is not given IVTransID. Every other form is.
        If Not TypeOf _Frm Is IV_frmIERequiredPMSM Then _Frm.IVTransID = cmbIVTransID.Text
        If _Frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        Select Case cmbRQTransID.Text
            Case "PO" : _Detail.DataPORS(_Frm.RowID)
            Case "SO" : _Detail.DataSOSR(_Frm.RowID)
            Case Else : _Detail.DataPMG(_Frm.RowID, TransID)
        End Select
        dgvDetail.DataSource = _Detail.DetailList
    End Sub

    ''' <summary>
    ''' Reads an entry ID through the barcode dialog for the request transaction. The lines of that
    ''' entry are then loaded using both transaction codes.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoad.Click
        If Not BefDetail() Then Exit Sub
        With New ALL.JS_frmBarcodeRead
            .TransID = cmbRQTransID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _Detail.DataGetIDC(cmbRQTransID.Text, cmbIVTransID.Text, .EntryID)
        End With
        dgvDetail.DataSource = _Detail.DetailList
    End Sub

    ''' <summary>
    ''' Copies each line that has an item into an item list, with the store, color and size of the
    ''' line and zero quantities. Lines without an item, such as the trailing blank line, are left
    ''' out. Old rows for this session are deleted before saving, and the list is then printed.
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIVB.Click
        If dgvDetail.RowCount <= 0 Then Exit Sub
        Dim _IL As New ALL.AP_ItemList
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If JS_fIsNull(.Item("ItemID", i).Value, "").Equals("") Then Continue For
                _IL.InvAcctID = ""
                _IL.StoreID = JS_fIsNull(.Item("StoreID", i).Value, "")
                _IL.LocationID = ""
                _IL.ItemID = .Item("ItemID", i).Value
                _IL.ColorID = JS_fIsNull(.Item("ColorID", i).Value, "")
                _IL.ItemSize = JS_fIsNull(.Item("ItemSize", i).Value, 0)
                _IL.InvQty = 0
                _IL.VolQty = 0
                _IL.RowAdd()
            Next
        End With
        With _IL
            .SessionID = RowID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub

    Private Sub mnuDelZero_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDelZero.Click
        JS_sDelZero(_Detail.DetailList, "InvQty")
    End Sub

    ''' <summary>
    ''' The object name shown is the second column of the selected combo row.
    ''' </summary>
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    ''' <summary>
    ''' Appends a detail line and clears its links to source documents, so a hand-entered line
    ''' points to no order or request. Its store defaults to the profile's StoreID1.
    ''' </summary>
    Private Sub DataAddRow()
        JS_sDataAddRow(_Detail.DetailList)
        With _Detail.DetailList.Rows(_Detail.DetailList.Rows.Count - 1)
            .Item("SOMRowID") = "" : .Item("POMRowID") = "" : .Item("PMMRowID") = ""
            .Item("PMFRowID") = "" : .Item("RQDRowID") = ""
            .Item("StoreID") = cmbProfileID.ColValue("StoreID1")
        End With
    End Sub

    ''' <summary>
    ''' Null units are read as empty, so two empty units count as the same unit.
    ''' </summary>
    Private Function IsSameUM(ByVal _Row As Integer) As Boolean
        With dgvDetail
            Return JS_fIsNull(.Item("InvUMID", _Row).Value, "").Equals(JS_fIsNull(.Item("VolUMID", _Row).Value, ""))
        End With
    End Function

    ''' <summary>
    ''' Factor is re-read from the unit conversion when InvQty is edited or is zero. An edit of
    ''' InvQty or Factor sets VolQty to InvQty × Factor, rounded for VolUMID. For example, InvQty 3
    ''' with Factor 12 gives VolQty 36. An edit of VolQty goes back the other way: with the same
    ''' unit it is copied and Factor becomes 1; otherwise it is divided by Factor, skipped when
    ''' Factor is 0. For example, 30 / 12 gives 2.5 before rounding for InvUMID.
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
                    If IsSameUM(_iRow) Then
                        .Item("InvQty", _iRow).Value = .Item("VolQty", _iRow).Value
                        .Item("Factor", _iRow).Value = 1
                    ElseIf .Item("Factor", _iRow).Value <> 0 Then
                        .Item("InvQty", _iRow).Value = JS_fQtyRound(.Item("InvUMID", _iRow).Value, .Item("VolQty", _iRow).Value / .Item("Factor", _iRow).Value)
                    End If
            End Select
        End With
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Line edits are handled only in add or edit mode.
        If e.ColumnIndex < 0 OrElse Status <= 1 Then Exit Sub
        With dgvDetail
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "ItemID"
                    ' When a new item is chosen, the line copies its name, units, flags and factor
                    ' from the combo's selected row. Factor is made read-only when it is fixed or
                    ' both units are the same. The item's own store is used only when the profile
                    ' has no default store.
                    Dim _cbo As JS_GridColComboEx = .Columns(e.ColumnIndex)
                    If _cbo.SelectedIndex < 0 Then Exit Sub
                    .Item("ItemName", e.RowIndex).Value = _cbo.ColValue("ItemName")
                    .Item("InvUMID", e.RowIndex).Value = _cbo.ColValue("InvUMID")
                    .Item("VolUMID", e.RowIndex).Value = _cbo.ColValue("VolUMID")
                    .Item("IsColor", e.RowIndex).Value = _cbo.ColValue("IsColor")
                    .Item("IsSize", e.RowIndex).Value = _cbo.ColValue("IsSize")
                    .Item("IsFixedFactor", e.RowIndex).Value = _cbo.ColValue("IsFixedFactor")
                    .Item("Factor", e.RowIndex).Value = _cbo.ColValue("Factor")
                    .Item("Factor", e.RowIndex).ReadOnly = CBool(.Item("IsFixedFactor", e.RowIndex).Value) OrElse IsSameUM(e.RowIndex)
                    If cmbProfileID.ColValue("StoreID1") = "" Then .Item("StoreID", e.RowIndex).Value = _cbo.ColValue("StoreID")
                Case "Factor", "InvQty", "VolQty"
                    ' QtyCalc writes to quantity cells, and those writes raise this event again.
                    ' The flag stops the nested calls, and Finally clears it even if the
                    ' calculation throws.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        QtyCalc(_ColName, e.RowIndex)
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Once an item is entered on the last line during add or edit, a new blank line is appended.
    ''' This keeps one empty line at the end for the next entry.
    ''' </summary>
    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("ItemID", e.RowIndex).Value, "").Equals("") Then Exit Sub
        End With
        DataAddRow()
    End Sub

    ''' <summary>
    ''' When the empty detail grid is entered or clicked during add or edit, the header is checked
    ''' first and then the first blank line is created.
    ''' </summary>
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles dgvDetail.Click, dgvDetail.Enter
        If Status <= 1 OrElse dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
#End Region
End Class
