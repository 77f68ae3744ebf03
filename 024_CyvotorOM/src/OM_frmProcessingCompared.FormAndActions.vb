' Drives a form that lists entries keyed by MRowID, each linked to a PM record through PMMRowID,
' and shows one entry's header and detail lines. It handles find, add, edit, delete, save and
' status actions. Load fills the lookup combos, builds the grids and status button, runs an
' initial grid find, and binds the header controls to bds so they follow the current list row. A
' change of row changes lblMRowID, which reloads permissions and, on the entry tab, the detail
' grid. Saving checks dates and a stamp, then runs SaveDetail before Save, and a failure at any
' step stops the chain.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar

Imports System
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Imports System.Math
Imports System.Drawing
Imports System.Threading

Partial Public Class OM_frmProcessingCompared
    Inherits JS_Form

#Region "Bind Code"
    ''' <summary>
    ''' Binds each header control to a column of the current bds row with formatting enabled. It
    ''' runs once from Me_Load, because adding a second binding for the same control property
    ''' throws.
    ''' </summary>
    Private Sub Bind()
        ' Fields of the linked PM record; lblPMMrowID feeds the date-overlap query in BefDetail.
        lblPMMrowID.DataBindings.Add(New Binding("Text", bds, "PMMRowID", True))
        txtPMID.DataBindings.Add(New Binding("Text", bds, "PMID", True))
        cldPMDate.DataBindings.Add(New Binding("Value", bds, "PMDate", True))
        cmbPMBranchID.DataBindings.Add(New Binding("Text", bds, "PMBranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        txtPMMemoVN.DataBindings.Add(New Binding("Text", bds, "PMMemoVN", True))
        txtPMMemoEG.DataBindings.Add(New Binding("Text", bds, "PMMemoEG", True))
        cmbiPMStatus.DataBindings.Add(New Binding("Text", bds, "iPMStatus", True))
        cmbiPMApp.DataBindings.Add(New Binding("Text", bds, "iPMApp", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        chkIsAllowLessZero.DataBindings.Add(New Binding("Checked", bds, "IsAllowLessZero", True))

        ' Fields of the entry itself; changes to lblMRowID's text drive LockEntry and the detail
        ' reloads.
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        txtInvNo.DataBindings.Add(New Binding("Text", bds, "InvNo", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        cldDate1.DataBindings.Add(New Binding("Value", bds, "Date1", True))
        cldDate2.DataBindings.Add(New Binding("Value", bds, "Date2", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        txtiAppName.DataBindings.Add(New Binding("Text", bds, "iAppName", True))

    End Sub
#End Region
#Region "Lock Edit Code"
    ''' <summary>
    ''' Sets View when bds holds at least one row and NoData when it is empty. Find, Del and the
    ''' save handler call it so the bar matches the row count.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = JS_eStatus.View
        Else
            JS_ActionBar1.Status = JS_eStatus.NoData
        End If
    End Sub

#End Region
#Region "Open From Menu"
    ''' <summary>
    ''' The first activation only cycles the tab selections and leaves tab 0 of SuperTabControl1 and
    ''' SuperTabControl3 selected. Every activation then checks for a pending drill-down.
    ''' </summary>
    Private Sub Me_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If Me._ControlCreated = False Then
            Me.SuperTabControl1.SelectedTabIndex = 1
            Me.SuperTabControl2.SelectedTabIndex = 0
            Me.SuperTabControl3.SelectedTabIndex = 1
            Me.SuperTabControl3.SelectedTabIndex = 0
            Me.SuperTabControl1.SelectedTabIndex = 0
            Me._ControlCreated = True
        End If
        OpenMRowID()

    End Sub

    ''' <summary>
    ''' Acts only outside add and edit (Status at most 1) and only when the menu run's drill-down
    ''' flag is set. The flag is cleared first, so later activations skip this. The grid filter is
    ''' cleared, and the MRowID condition is ANDed onto SQLException when that is non-empty.
    ''' </summary>
    Private Sub OpenMRowID()
        If Status > 1 Then Exit Sub
        If MenuRun Is Nothing Then Exit Sub

        If MenuRun.IsThrilldown = False Then Exit Sub
        MenuRun.IsThrilldown = False
        dgvList.FindClear()
        Dim strWhere As String = dgvList.SQLException
        ' Single quotes are doubled so the ID stays one string literal; for example, ab'c becomes
        ' ab''c.
        Dim strRowID As String = Replace(MenuRun.RowID, "'", "''")
        If strWhere.Equals("") Then
            strWhere = " WHERE (C.MRowID='" & strRowID & "')"
        Else
            strWhere = " WHERE " & strWhere & " AND (C.MRowID='" & strRowID & "')"
        End If

        Call Find(strWhere)
    End Sub
#End Region
#Region "Load Me"
    ''' <summary>
    ''' The transaction, entry and stamp helpers are created before anything reads them;
    ''' ButtonStatus, LockEntry, JS_ActionBar1_AddClick and BefSave all depend on them.
    ''' </summary>
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(Me.TransID)
        _Entry = New JS_Entry(Me.TransID)
        _Stamp = New JS_Stamp(Me.TransID)

        Call ComboAP.JS_sAPBranchList(Me.cmbPMBranchID, "", True, True)
        Call ComboAP.JS_sAPSystemList(Me.cmbiPMApp, "iApp", "")
        Call ComboAP.JS_sAPSystemList(Me.cmbiPMStatus, "iOMStatus", "")

        Call ComboAP.JS_sAPUserList(Me.cmbExecutorID, "(IsGroup=0)", True)
        Call DataLoad.JS_sObjectList(Me.cmbObjectID, 0, 2)

        Call ComboAP.JS_sAPBranchList(Me.cmbBranchID, "", True, True)
        Call ComboAP.JS_sAPSystemList(Me.cmbiApp, "iApp", "")

        Call Grid()
        Call GridF()
        Call GridM()
        Call GridD()

        ' ButtonStatus passes _Entry, created above, to the status button.
        Call ButtonStatus()

        Call MenuAdd()
        Call dgvList.Find()
        ' Bind runs last, after the combos are filled, the grids are built and the first find has
        ' run.
        Call Me.Bind()

    End Sub

    ''' <summary>
    ''' Ctrl+1 to Ctrl+4 switch tabs. Ctrl+1, which returns to the list, is ignored while Status is
    ''' above 1. Ctrl+B acts like a btnPMID click, and only when that button is enabled.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control = False Then Exit Sub
        Select Case e.KeyCode
            Case Windows.Forms.Keys.D1, Windows.Forms.Keys.NumPad1 : If Me.Status > 1 Then Exit Sub
                Me.SuperTabControl1.SelectedTabIndex = 0
            Case Windows.Forms.Keys.D2, Windows.Forms.Keys.NumPad2 : Me.SuperTabControl1.SelectedTabIndex = 1
            Case Windows.Forms.Keys.D3, Windows.Forms.Keys.NumPad3 : Me.SuperTabControl3.SelectedTabIndex = 0
            Case Windows.Forms.Keys.D4, Windows.Forms.Keys.NumPad4 : Me.SuperTabControl3.SelectedTabIndex = 1

            Case Keys.B
                If btnPMID.Enabled = False Then Exit Sub
                Call btnPMID_Click(btnPMID, New System.EventArgs())
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Keeps tab 0 unreachable while Status is above 1 by forcing tab 1. That assignment re-enters
    ''' this handler, which then exits at the Status check. iStatus is an Integer tested as a
    ''' Boolean, so any nonzero value counts as True. Outside add and edit, showing tab 1 reloads
    ''' the detail for the current MRowID.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        Dim iStatus As Integer = 0 'Nhom cac truong hop khong cho chon Grid
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then iStatus = 1
        If iStatus Then Me.SuperTabControl1.SelectedTabIndex = 1

        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            Call LoadDetail(lblMRowID.Text)
        End If

    End Sub


    ''' <summary>
    ''' Fires when the bound row changes and when code writes the ID, including the empty string
    ''' written by Find. During add and edit nothing happens. Otherwise permissions are refreshed,
    ''' and the detail reloads only when the entry tab is showing.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If Me.SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        Call LoadDetail(lblMRowID.Text)
    End Sub
#Region "Entry"

#Region "Keep Button Status"
    ''' <summary>
    ''' Adds the status button as an extra item on SuperTabControl1, sharing _Entry. Item clicks and
    ''' expand changes both go to ButtonStatus_Click.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton() With {.Entry = _Entry}
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click

    End Sub
    ''' <summary>
    ''' Dispatches on the sender's Tag. AP/RL set approval, CL/OP the close flag and LK/UL the lock
    ''' flag, each through _Entry.Update, and the UI changes only when Update returns True. AT and
    ''' MSG switch to the entry tab and open a modal dialog for the current entry. Any other tag
    ''' only runs LockEntry.
    ''' </summary>
    Private Sub ButtonStatus_Click(sender As Object, e As EventArgs)
        Select Case sender.Tag
            Case "AP"
                If _Entry.Update(EnumEntryID.IsApp, EnumEntryStatus.IsApp) Then
                    cmbiApp.SelectedValue = EnumiAppType.IsApp
                End If
            Case "RL"
                If _Entry.Update(EnumEntryID.IsApp, EnumEntryStatus.NotApp) Then
                    cmbiApp.SelectedValue = EnumiAppType.NotApp
                End If
            Case "CL"
                If _Entry.Update(EnumEntryID.IsClose, EnumEntryStatus.IsClose) Then
                    ' Writes the flag straight into the current grid row instead of refetching, so
                    ' a current row must exist.
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
                End If
            Case "OP"
                If _Entry.Update(EnumEntryID.IsClose, EnumEntryStatus.NotClose) Then
                    dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
                End If
            Case "LK"
                If _Entry.Update(EnumEntryID.IsLock, EnumEntryStatus.IsLock) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
                End If
            Case "UL"
                If _Entry.Update(EnumEntryID.IsLock, EnumEntryStatus.NotLock) Then
                    dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
                End If
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New JS_frmFileEmbedList
                With frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With

            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim frm As New UT_frmMessage
                With frm
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .MenuName = Me.Text
                    .EntryID = lblMRowID.Text
                    .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With

        End Select
        ' Runs after every tag so the action bar reflects the new approval, close or lock state.
        Call LockEntry()
    End Sub
#End Region
#Region "Lock Entry Code"
    ''' <summary>
    ''' Loads the entry state for lblMRowID using the form's Status and menu rights. It then copies
    ''' the approval value to cmbiApp and the delete and edit permissions to the action bar.
    ''' </summary>
    Private Sub LockEntry()

        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            Call .EntryLoad(lblMRowID.Text)
            cmbiApp.SelectedValue = .iApp

            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With

    End Sub
#End Region

#Region "Find Code"
    ''' <summary>
    ''' Uses the grid's SQLWhere, whereas OpenMRowID builds its filter from SQLException plus an
    ''' MRowID condition.
    ''' </summary>
    Private Sub dgvList_FindClick(sender As Object, e As System.EventArgs) Handles dgvList.FindClick
        Call Find(dgvList.SQLWhere)
    End Sub

    Private Sub dgvList_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvList.DoubleClick
        Me.SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right-click on a data cell in the PMID or ObjectID column opens a menu; header cells
    ''' (index -1) are ignored. EntryID comes from the clicked row, while RowID and the dates come
    ''' from the current row's bound controls, which can be a different row.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim colName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case colName
            Case "PMID", "ObjectID"
                Dim m As New JS_MenuRun
                With m
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList.Item(colName, e.RowIndex).Value

                    .Date1 = cldDate1.Value
                    .Date2 = cldDate2.Value
                    .CanPrt = Me.CanPrt
                    .Position = MousePosition
                End With

                ' PMID opens the PM module and menu; ObjectID opens module DM with menu OBJ.
                Select Case colName
                    Case "PMID"
                        With m
                            .ModuleID = "PM" : .MenuID = "PM"
                        End With
                    Case "ObjectID"
                        With m
                            .ModuleID = "DM" : .MenuID = "OBJ"
                        End With
                End Select

                Call MenuAll.JS_MenuFR(m)
        End Select

    End Sub
    ''' <summary>
    ''' Clearing lblMRowID first runs its TextChanged handler with an empty ID. A branch session
    ''' keyed by RowID is saved, and the find returns without querying if that save fails. The
    ''' procedure gets the session ID, the WHERE text and the output name. The result replaces
    ''' _dtList and is rebound to bds, the action bar and the grid.
    ''' </summary>
    Private Sub Find(ByVal _Where As String)
        Me.lblMRowID.Text = ""

        Dim _Session As New JS_Session
        With _Session
            .CFID = "BranchID" : .SessionID = RowID
            .CodeID = "%" : .iAllow = 1 'import du lieu moi vao
            If Not .Save12 Then Exit Sub
        End With

        Dim _Key() As String = {"@SessionID", "@Where", "@OutputName"}
        Dim _Obj() As Object = {RowID, _Where, Common.JS_OutputName}
        _dtList = Data.JS_fReturnDataTable("PM_spProductionCompared_Find", _Key, _Obj, True)
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()

    End Sub
    ''' <summary>
    ''' Loads the detail lines for one MRowID, reloads the PM data for txtPMID and selects the first
    ''' detail tab. It also stores the current stamp in lblStampID, and BefSave later compares
    ''' against that stamp to detect concurrent changes.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = Data.JS_fReturnDataTable("PM_spProductionComparedDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtDetail

        Call LoadPMID(txtPMID.Text)
        Me.SuperTabControl3.SelectedTabIndex = 0

        'Thiet lap Stamp
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()

    End Sub
#End Region
#Region "AddNew"
    ''' <summary>
    ''' Appends a blank row and moves bds to it through its view index, so sorting or filtering of
    ''' the view doesn't matter. Status becomes AddNew before a fresh MRowID is written.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = Funs.JS_NewID()

        cldDocumentDate.Value = Today
        cldDate2.Value = Today
        cmbBranchID.Text = Common.JS_BranchID
        ' Approval starts as NotApp when the transaction requires approval, otherwise as IsApp.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, EnumiAppType.NotApp, EnumiAppType.IsApp)
        Me.txtDocumentID.Focus()

        Call LoadDetail(lblMRowID.Text)

    End Sub
#End Region
#Region "Delete Code"
    ''' <summary>
    ''' Refreshes permissions so DelEnable is current before the delete goes ahead.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        Call LockEntry()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Read before Del, because removing the row rebinds the text box to another row.
        Dim _DocumentID As String = Me.txtDocumentID.Text
        If Del() Then
            Call Subs.JS_sAuditLog(MenuID, "Delete", _DocumentID, 0D)
        End If
    End Sub
    ''' <summary>
    ''' Deletes by MRowID through a stored procedure. On success it removes the row from bds,
    ''' accepts changes so no pending deletion remains, and repositions. Example: removing row 4 of
    ''' rows 0 to 4 leaves a count of 4, which equals iRow, so the position becomes 3. Otherwise the
    ''' position stays at iRow, which now holds the next row. On failure it returns False and the
    ''' list is unchanged.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False

        Dim _Sql As String = "PM_spProductionCompared_Del"
        Dim _Pas(0) As SqlClient.SqlParameter
        _Pas(0) = New SqlClient.SqlParameter : _Pas(0).ParameterName = "@MRowID"
        _Pas(0).Value = Me.lblMRowID.Text
        Dim iRow As Integer = bds.Position

        If Data.JS_fExecuteNonQuery(_Sql, _Pas, True) Then
            Del = True
            bds.RemoveAt(iRow) : _dtList.AcceptChanges()
            Call LockEdit()
            If iRow = bds.Count Then
                bds.Position = iRow - 1
            ElseIf iRow > 0 Then
                bds.Position = iRow
            End If
        End If

    End Function
#End Region
#Region "Edit Code"
    ''' <summary>
    ''' The tab switch comes before the permission check. Editing starts only if EditEnable is True,
    ''' and then the detail and stamp are reloaded and approval is reset as in
    ''' JS_ActionBar1_AddClick.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Me.SuperTabControl1.SelectedTabIndex = 1
        Call LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit
        Call LoadDetail(lblMRowID.Text)
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, EnumiAppType.NotApp, EnumiAppType.IsApp)
        Me.txtDocumentID.Focus()

    End Sub
#End Region
#Region "Detail"
    ''' <summary>
    ''' Clears old errors, then checks document ID, memo and branch with Or rather than OrElse, so
    ''' all three errors show together. Date1 must not be before the PM date, and Date2 must not be
    ''' before Date1.
    ''' </summary>
    Private Function BefDetail() As Boolean
        Common.AP_Err.Clear()
        Dim _bRes As Boolean
        Dim _errRow As Boolean = Funs.JS_fErrorPro(txtDocumentID, Me.Status, "")
        Dim _errContent As Boolean = Funs.JS_fErrorPro(txtMemoVN, Me.Status, "")
        _bRes = _errRow Or _errContent
        _bRes = _bRes Or Funs.JS_fErrorPro(cmbBranchID, Me.Status, "")
        If _bRes Then Return False

        If Not Funs.JS_fDateVerified(Me.cldDocumentDate, TransID) Then Return False
        If DateDiff(DateInterval.Day, cldPMDate.Value, Me.cldDate1.Value) < 0 Then
            Common.AP_Err.SetError(cldDate1, "Ngày đối chiếu phải sau ngày lập Lệnh gia công")
            Common.AP_Err.SetError(cldPMDate, "Ngày đối chiếu phải sau ngày lập Lệnh gia công")
            Return False
        End If

        If DateDiff(DateInterval.Day, Me.cldDate1.Value, Me.cldDate2.Value) < 0 Then
            Common.AP_Err.SetError(cldDate1, "Từ ngày phải nhỏ hơn đến ngày")
            Common.AP_Err.SetError(cldDate2, "Từ ngày phải nhỏ hơn đến ngày")
            Return False
        End If

        ' Rejects a Date1 earlier than the latest Date2 of other entries for the same PM record.
        ' Example: a previous Date2 of the 10th rejects a Date1 of the 9th (difference -1) and
        ' accepts the 10th. With no other entries, MAX yields one NULL row, and Date1 is passed as
        ' the fallback.
        Dim _dt As New DataTable, _Sql As String, _Pas() As String, _Obj() As Object
        _Sql = "SELECT MAX(Date2) FROM PM_tblProductionCompared WHERE (MRowID<>@MRowID) AND (PMMRowID=@PMMRowID)"

        _Pas = {"@MRowID", "@PMMRowID"} : _Obj = {Me.lblMRowID.Text, Me.lblPMMrowID.Text}
        _dt = Data.JS_fReturnDataTable(_Sql, _Pas, _Obj, False)
        Dim _Date As Date = Funs.JS_fIsNull(_dt.Rows(0)(0), Me.cldDate1.Value)
        If DateDiff(Microsoft.VisualBasic.DateInterval.Day, _Date, Me.cldDate1.Value) < 0 Then
            Common.AP_Err.SetError(cldDate1, "Khoảng thời gian đối chiếu lần này phải sau thời gian đối chiếu của lần trước.")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Exit Function returns the default False when header checks fail. In Edit mode the stamp is
    ''' re-read and must equal the one taken in LoadDetail, otherwise the save is refused.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Exit Function
        _dtDetail.AcceptChanges()
        If Not RequiredCell() Then Return False
        'Kiem tra thay doi
        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            Dim _Stampnew As String = _Stamp.StampGet
            If Not String.Compare(_Stampnew, lblStampID.Text) = 0 Then
                Subs.JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                                              "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                                              "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Clears the grid errors and returns True. The second detail tab is selected only when the
    ''' result is False.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        RequiredCell = True
        With dgvDetail
            .ErrorClear()
        End With

        If Not RequiredCell Then Me.SuperTabControl3.SelectedTabIndex = 1
    End Function

#End Region
#Region "Save Data"
    ''' <summary>
    ''' Status is captured before Save, because LockEdit later sets View; a value of 2 is logged as
    ''' Add and anything else as Edit. A new RowID, which is also the session key Find uses, is made
    ''' for each attempt and passed to SaveDetail. After a successful save the detail and stamp are
    ''' reloaded.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(Sender As Object, e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        Dim iStatus As Byte = Status
        RowID = Funs.JS_NewID()
        If Not BefSave() Then Exit Sub

        If Not SaveDetail(RowID) Then
            Exit Sub
        End If

        If Save() Then
            Call LoadDetail(lblMRowID.Text)
            Call LockEdit()
            Call Subs.JS_sAuditLog(MenuID, IIf(iStatus = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        End If
    End Sub
#End Region
#End Region
End Class
