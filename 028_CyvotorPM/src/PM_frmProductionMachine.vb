Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF

''' <summary>
''' Machine schedules (MP) kept through PM_clsProductionMachine: the list, one schedule (object, stage,
''' factory, machine) and the order lines put on the machine, picked in PM_frmProductionMachinePM and
''' saved with the schedule under its session.
''' </summary>
Public Class PM_frmProductionMachine

    ''' <summary>
    ''' _Cls owns the schedule list (DataList) and the BindSource that every header control binds
    ''' to; DataLoad, DataSave, DataDel and DataPrint all go through it, and its MRowID and
    ''' SessionID must be set before those calls.
    ''' </summary>
    Private _Cls As New PM_clsProductionMachine
    ''' <summary>
    ''' _Trans, _Entry and _Stamp are built here with an empty TransID. Me_Load rebuilds them with
    ''' the form's TransID, and StatusChanged rebuilds _Trans again.
    ''' </summary>
    Private _Trans As New JS_Trans("")
    Private _Entry As New JS_Entry("")
    Private _Stamp As New JS_Stamp("")
    ''' <summary>
    ''' Makes the one-time tab flip in Me_Activated run only on the first activation.
    ''' </summary>
    Private _ControlCreated As Boolean = False

    ''' <summary>
    ''' The list filter keeps rows whose P.TransID equals this form's TransID. Single quotes are
    ''' doubled so that a quote stays inside the SQL literal; for example, O'K becomes 'O''K'.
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
            .SQLException = "(P.TransID='" & Replace(TransID, "'", "''") & "')"
        End With
        ' The detail grid uses the layout key MenuID & "D". It is read-only, so its rows come only
        ' from LoadDetail or from the pick list in btnPM_Click.
        Dim _ColD As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub

    ''' <summary>
    ''' The bindings use formatting. A null DocumentDate shows as Today and is also written back as
    ''' Today.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", _Cls.BindSource, "DocumentDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        cmbBranchID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "ObjectID", True))
        cmbStageID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "StageID", True))
        cmbFactoryID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "FactoryID", True))
        cmbMachineID.DataBindings.Add(New Binding("Text", _Cls.BindSource, "MachineID", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", _Cls.BindSource, "MemoVN", True))
    End Sub

    ''' <summary>
    ''' Sets the action bar to 1 when at least one schedule is loaded and to 0 when the list is
    ''' empty.
    ''' </summary>
    Private Sub LockEdit()
        JS_ActionBar1.Status = If(_Cls.BindSource.Count > 0, 1, 0)
    End Sub

    ''' <summary>
    ''' The helpers are rebuilt with the real TransID before anything uses them. The combos are
    ''' filled before dgvList.Find runs the first search, and the header controls are bound only
    ''' after that.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        _Cls.MenuAllow = MenuAllow
        JS_sAPBranchList(cmbBranchID, "", True, True)
        DataLoad.JS_sObjectList(cmbObjectID, 0, 2)
        JS_sCFStageList(cmbStageID, "", True)
        JS_sCFFactoryList(cmbFactoryID, "", True)
        ' Only machines with IsLocked=0 are offered, in MachineID order.
        With cmbMachineID
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblMachineList"
            .SQLValueMember = "MachineID"
            .SQLException = ""
            .SQLSearchID = "CPM"
            .SQLSource = "SELECT * FROM CF_tblMachineList WHERE (IsLocked=0) ORDER BY MachineID"
            .DataLoad()
        End With
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the flag limits the flip to once.
    ''' Selecting tab 1 and then tab 0 raises SelectedTabChanged, which loads the detail in view
    ''' mode.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        SuperTabControl1.SelectedTabIndex = 1 : SuperTabControl1.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    ''' <summary>
    ''' Blanking lblMRowID first means TextChanged fires again when the reloaded current row sets
    ''' it, even if the MRowID is the same as before.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        lblMRowID.Text = ""
        _Cls.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _Cls.BindSource
        dgvList.DataSource = _Cls.BindSource
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' While adding or editing (Status above 1), the list tab cannot stay selected. Opening the
    ''' detail tab in view mode reloads the current schedule's lines.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' This is ignored during Add or Edit. AddClick sets a new MRowID itself, and the detail grid
    ''' then holds the picked lines, which must not be reloaded.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If SuperTabControl1.SelectedTabIndex = 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Enables Delete and Edit from _Entry's check of the current MRowID under the current status
    ''' and menu rights.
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

    ''' <summary>
    ''' Besides reloading the saved lines, this reads the record's stamp into lblStampID. SaveClick
    ''' compares that value with a fresh StampGet to detect a change by someone else.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        dgvDetail.DataSource = JS_fReturnDataTable("PM_spProductionMachineDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        _Stamp.MRowID = _MRowID
        lblStampID.Text = _Stamp.StampGet()
    End Sub

    ''' <summary>
    ''' The orders' lines to put on the machine; the pick list saves them under its RowID, which the
    ''' schedule is saved with.
    ''' </summary>
    Private Sub btnPM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPM.Click
        ' Picking works only in Add or Edit. The header's branch, object, factory and stage filter
        ' the pick list. If the dialog is not confirmed with OK, the session and the grid are left
        ' unchanged.
        If Status <= 1 Then Exit Sub
        With New PM_frmProductionMachinePM
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .FactoryID = cmbFactoryID.Text
            .StageID = cmbStageID.Text
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _Cls.SessionID = .RowID
            dgvDetail.DataSource = JS_fReturnDataTable("PM_spProductionMachineDetail_PM", New String() {"@SessionID"}, New Object() {.RowID}, True)
        End With
    End Sub

    ''' <summary>
    ''' Adds an empty row and moves the binding to it through its view index, so the bound controls
    ''' edit the new row. A new MRowID and a new SessionID are set, and the old detail is cleared.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _Cls.DataList.Rows.Add()
        _Cls.BindSource.Position = Libs.JS_fViewIndex(_Cls.BindSource, _Cls.DataList.Rows(_Cls.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        _Cls.SessionID = JS_NewID()
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        dgvDetail.DataSource = Nothing
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
    End Sub

    ''' <summary>
    ''' If _Entry refuses editing, this stops before the status changes. A fresh SessionID keeps the
    ''' lines picked during this edit apart from earlier ones.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        _Cls.SessionID = JS_NewID()
        cmbObjectID.Focus()
    End Sub

    ''' <summary>
    ''' The document ID is read before the row is removed, because the bound text box moves to
    ''' another row after RemoveCurrent. The local row is dropped only when DataDel returns True.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocumentID As String = txtDocumentID.Text
        _Cls.MRowID = lblMRowID.Text
        If Not _Cls.DataDel() Then Exit Sub
        _Cls.BindSource.RemoveCurrent()
        _Cls.DataList.AcceptChanges()
        JS_sAuditLog(MenuID, "Delete", _DocumentID, 0D)
        LockEdit()
    End Sub

    ''' <summary>
    ''' Or, unlike OrElse, evaluates all three checks, so each field is checked even after an
    ''' earlier one fails.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        AP_Err.Clear()
        If JS_fErrorPro(cmbBranchID, Status) Or JS_fErrorPro(cmbMachineID, Status) Or JS_fErrorPro(txtMemoVN, Status) Then Exit Sub
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        ' In Edit, the stamp read by LoadDetail must still match the stored one; otherwise the
        ' save is refused and the user must undo.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            If Not _Stamp.StampGet() = lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                    "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Exit Sub
            End If
        End If
        With _Cls
            .MRowID = lblMRowID.Text
            .DocumentID = txtDocumentID.Text
            .DocumentDate = cldDocumentDate.Value
            .MemoVN = txtMemoVN.Text
            .MemoEG = ""
            .ObjectID = cmbObjectID.Text
            .StageID = cmbStageID.Text
            .FactoryID = cmbFactoryID.Text
            .MachineID = cmbMachineID.Text
            .BranchID = cmbBranchID.Text
            .TransID = TransID
            ' iApp is 1 when the transaction has IsApp set, and 2 otherwise.
            .iApp = IIf(_Trans.IsApp, 1, 2)
            .AutomaticText = JS_fIsNull(txtDocumentID.Tag, "")
            .iSave = Status
        End With
        ' The status is kept before saving because LockEdit resets it afterwards, and the audit
        ' log still needs to tell Add (2) from Edit.
        Dim _Status As Byte = Status
        If Not _Cls.DataSave() Then Exit Sub
        _Cls.BindSource.EndEdit()
        LockEdit()
        LoadDetail(lblMRowID.Text)
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
    End Sub

    ''' <summary>
    ''' With manual numbering, this only requires a document ID. In Edit, the existing automatic
    ''' number is kept. In Add, JS_Automatic creates one from branch, object and date, and its
    ''' AutomaticText is stored in the Tag for DataSave. If CreateID fails, the result is False.
    ''' </summary>
    Private Function AutoID() As Boolean
        If Not _Trans.IsAuto Then Return Not JS_fErrorPro(txtDocumentID, Status, "")
        If Status = 3 Then Return True
        With New JS_Automatic
            .BranchID = cmbBranchID.Text : .iData = 1 : .TransID = TransID
            .ObjectID = cmbObjectID.Text : .TransDate = cldDocumentDate.Value
            If .CreateID() Then
                txtDocumentID.Text = .DocumentID : txtDocumentID.Tag = .AutomaticText
                Return True
            End If
        End With
        Return False
    End Function

    ''' <summary>
    ''' RejectChanges discards unsaved row edits, including a row just added. LockEdit then sets the
    ''' status back from the list count.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _Cls.DataList.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' _Trans is rebuilt so that IsAuto and IsApp are current. CloseButton switches the list and
    ''' the pick button in opposite directions, and the document ID is locked for automatic
    ''' numbering or Edit.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _Trans = New JS_Trans(TransID)
        If Status > 1 Then SuperTabControl1.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        btnPM.Enabled = Not CloseButton
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    ''' <summary>
    ''' The current MRowID has to be on _Cls before DataPrint runs.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _Cls.MRowID = lblMRowID.Text
        _Cls.DataPrint()
    End Sub
End Class
