' Drives the list-and-edit side of a payment request screen. It covers the header list grid, the
' detail and VAT lines, status and approval actions, add, copy, delete and edit handling, and
' header checks before saving. Load builds the helper objects and lookups, sets up the grids and
' runs the first search. Find then fills _dataTable, which one BindingSource shares between the
' list grid and the action bar. When the header id label changes, LockEntry refreshes permissions,
' and LoadDetail re-queries lines only while the detail tab is shown. Many handlers skip or force
' tab changes when Status is above 1.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridViewCellStyle
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Partial Public Class CB_frmReceiptRequest
    Inherits JS_Form


#Region " - Load "
    ''' <summary>
    ''' The order matters here: _Entry must exist before ButtonStatus hands it to the status button,
    ''' and the lookup combos are filled before the grids are built and bound.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        ComboAP.JS_sAPProfileList(cmbProfileID, TransID)
        ComboAP.JS_sAPBranchList(cmbBranchID, "", True, True)
        ComboAP.JS_sAPSystemList(cmbiApp, "iApp", "")
        ComboCF.JS_sCFForgList(cmbOrglID, "")
        DataLoad.JS_sObjectList(cmbObjectID, 2, 0)
        ' The filter string limits the PR type list to rows whose iPRType is 1 or 3.
        ComboCF.JS_sCFPRTypeList(cmbPRTypeID, "(iPRType IN (1,3))", True)
        ComboAP.JS_sAPSystemList(cmbiStatus, "iDPRStatus", "")

        Grid()
        GridDetail()
        GridVAT()
        dgvList.Find()
        Bind()
        ButtonStatus()
        ' Adds a copy item with the Ctrl+S shortcut under the Add button;
        ' JS_ActionBar1_SubItemClick duplicates the current row when the clicked item's Tag is
        ' "Copy".
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)


        ' None of the three editors accepts a negative value, and each takes its decimal places
        ' from setup, so rate, original amount and base amount show at their configured precision.
        nudOrglRate.Minimum = 0
        nudOrglRate.DecimalPlaces = _apSetup.DecRate
        nudOrglAmt.Minimum = 0
        nudOrglAmt.DecimalPlaces = _apSetup.DecOrgl
        nudBaseAmt.Minimum = 0
        nudBaseAmt.DecimalPlaces = _apSetup.DecBase
    End Sub

    ''' <summary>
    ''' Ctrl plus a digit switches tabs: 1 and 2 pick the list or detail tab, 3 to 6 pick pages of
    ''' the inner tab controls, and 7 runs the debt button only while that button is enabled. Ctrl+1
    ''' does nothing while Status is above 1.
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
                    SuperTabControl3.SelectedTabIndex = 0
                Case Keys.D6, Keys.NumPad6
                    SuperTabControl3.SelectedTabIndex = 1
                Case Keys.D7, Keys.NumPad7
                    If btnDebt.Enabled = False Then Exit Select
                    btnDebt_Click(btnDebt, New System.EventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' While Status is above 1, any move to the list tab is pushed back to the detail tab, and
    ''' detail lines are not reloaded, so the grids keep whatever is already in them.
    ''' </summary>
    Private Sub SuperTabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles SuperTabControl1.SelectedTabChanged
        If Status > 1 AndAlso SuperTabControl1.SelectedTabIndex = 0 Then SuperTabControl1.SelectedTabIndex = 1
        If SuperTabControl1.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            LoadDetail(lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' LockEntry runs on every id change so the Edit and Delete buttons match the new record. Lines
    ''' are queried only when the detail tab is visible, which avoids one query per row while
    ''' browsing the list.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        Call LockEntry()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub


    ''' <summary>
    ''' The status button is added as an extra tab of SuperTabControl1. Both its item clicks and its
    ''' expand changes go to ButtonStatus_Click, which decides what to do from the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        SuperTabControl1.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    ''' <summary>
    ''' AP approves with value 2 and RL releases with value 1. CL/OP close or reopen with Update(2,
    ''' x), and LK/UL lock or unlock with Update(3, x). The grid flag changes only if Update returns
    ''' True. Any other Tag, including an expand change, just falls through to the final LockEntry
    ''' refresh.
    ''' </summary>
    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case sender.Tag
            Case "AP" : Call MultiApproval(2)
            Case "RL" : Call MultiApproval(1)
            ' These branches write through dgvList.CurrentRow, so the list must have a current row
            ' when they run.
            Case "CL" : If _Entry.Update(2, 1) = True Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) = True Then dgvList("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) = True Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) = True Then dgvList("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New JS_frmFileEmbedList
                With f
                    .MenuID = MenuID
                    .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text
                    .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                SuperTabControl1.SelectedTabIndex = 1
                Dim f As New UT_frmMessage
                With f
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
    ''' When the transaction has approval steps (iAppS &gt; 0), the approval log dialog decides the
    ''' status and the combo takes its iAppStatus back. Otherwise the value is written directly; for
    ''' example, with iAppS = 0, AP calls Update(1, 2) and sets cmbiApp to 2 only on success.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If _Trans.iAppS > 0 Then
            Dim f As New AP_frmApprovedLog
            With f
                .TransID = TransID
                .MRowID = lblMRowID.Text
                .BranchID = cmbBranchID.Text
                .DocumentID = txtDocumentID.Text
                .iAppStatus = cmbiApp.SelectedValue
                .Amount = nudBaseAmt.Value
                .ShowDialog()
                cmbiApp.SelectedValue = .iAppStatus
            End With
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            f.Dispose()
        Else
            If _Entry.Update(1, _iApp) = True Then cmbiApp.SelectedValue = _iApp
        End If
    End Sub

    ''' <summary>
    ''' The form's Status and MenuAllow are pushed into _Entry before EntryLoad. The loaded status,
    ''' approval value and CanDel/CanEdit flags are then copied into the combos and the action bar.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Me.Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiStatus.SelectedValue = .iStatus
            cmbiApp.SelectedValue = .iApp
            Me.JS_ActionBar1.DelEnable = .CanDel
            Me.JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

#Region " - Grid "
    ''' <summary>
    ''' On OK, the grid's own filter is kept as the first clause and the dialog's filter is passed
    ''' as the second.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim f As New JS_frmAdvFind
        With f
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Call Find(dgvList.SQLWhere, f.SQLWhere)
        End With
        f.Dispose()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere)
    End Sub

    'dgvList
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right-click on a real DocumentID or ObjectID cell opens the run menu. RowID is the
    ''' current header id, while EntryID is the clicked cell's value, and both dates are the
    ''' document date. The module and menu then point either to this CB menu or to the DM "OBJ"
    ''' menu.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then
            Exit Sub
        ElseIf e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        ElseIf e.Button <> Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If

        Select Case dgvList.Columns(e.ColumnIndex).Name
            Case "DocumentID", "ObjectID"
                Dim mnu As New JS_MenuRun
                With mnu
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList(e.ColumnIndex, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case dgvList.Columns(e.ColumnIndex).Name
                    Case "DocumentID"
                        With mnu
                            .ModuleID = "CB"
                            .MenuID = Me.MenuID
                        End With
                    Case "ObjectID"
                        With mnu
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                Call MenuAll.JS_MenuFR(mnu)
        End Select
    End Sub

    ''' <summary>
    ''' Each row's back colour comes from iDRDue. A null value counts as 0, so it falls to Case Else
    ''' and paints white, as do 3, 6, 7 and any value not listed.
    ''' </summary>
    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        With dgvList
            If .RowCount <= 0 Then Exit Sub
            Select Case JS_fIsNull(.Item("iDRDue", e.RowIndex).Value, 0)
                Case 1 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGreen
                Case 2 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightPink
                Case 3 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                Case 4 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                Case 5 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
                Case 8 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
                Case 9 : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
                Case Else : .Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End Select

        End With
    End Sub

#End Region

#Region " - Find "
    ''' <summary>
    ''' The session row is saved first with branch code "%" under this form's RowID. If Save12
    ''' fails, nothing is queried and the current list stays.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, Optional ByVal _Where2 As String = "")
        ' Find "@SessionID, @Where1, @Where2, @OutputName"
        Dim s As New JS_Session
        With s
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With

        ' Parameter names and values are matched by position, so the two arrays must stay in the
        ' same order.
        Dim Arr() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim Value() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dataTable = JS_fReturnDataTable("CB_spPRRequest_Find", Arr, Value, True)
        ' The new table replaces the old one in Bindings, and the grid and the action bar are both
        ' re-pointed to it. Detail is then reloaded only when the detail tab is selected.
        Bindings.DataSource = _dataTable
        JS_ActionBar1.BindingBar = Bindings
        dgvList.DataSource = Bindings
        Call LockEdit()
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
#End Region

#Region " - Load Detail "
    ''' <summary>
    ''' One table feeds both the detail grid and the VAT grid, so a change made through either grid
    ''' is stored in the same rows. Setting DataSource to Nothing first makes each grid drop its old
    ''' columns and rows before it binds the new table.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _detailDataTable = JS_fReturnDataTable("CB_spPRRequestDetail_Load", {"@MRowID"}, {_MRowID}, True)
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _detailDataTable

        dgvVAT.DataSource = Nothing
        dgvVAT.DataSource = _detailDataTable
        LockCell()
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub

    ''' <summary>
    ''' Rows with OrglAmtCB above 0 are locked and their RefID cell is tagged "T". Each VAT row
    ''' copies its detail row's read-only state and is also locked when RefID is not empty. For
    ''' example, OrglAmtCB 0 with RefID "X" leaves the detail row editable and the VAT row locked.
    ''' Indexing dgvVAT by i depends on both grids being bound to the same table.
    ''' </summary>
    Private Sub LockCell()
        With dgvDetail
            For i As Integer = 0 To .RowCount - 1
                If .Item("OrglAmtCB", i).Value > 0 Then
                    .Item("RefID", i).Tag = "T"
                    .Rows(i).ReadOnly = True
                Else
                    .Item("RefID", i).Tag = ""
                    .Rows(i).ReadOnly = False
                End If
                dgvVAT.Rows(i).ReadOnly = .Rows(i).ReadOnly
                If Funs.JS_fIsNull(.Item("RefID", i).Value, "").Equals("") = False Then
                    dgvVAT.Rows(i).ReadOnly = True
                End If
            Next
        End With
    End Sub
#End Region


#Region " - Add "
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dataTable.Rows.Add()
        ' The view may be sorted or filtered, so the new row's position is looked up instead of
        ' assuming it is last.
        Bindings.Position = Libs.JS_fViewIndex(Bindings, _dataTable.Rows(_dataTable.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew

        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldRequestDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbiStatus.SelectedValue = 0
        ' The approval value starts at 1 when the transaction needs approval, otherwise at 2.
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)

        nudOrglAmt.Value = 0
        nudBaseAmt.Value = 0
        chkIsLocked.Checked = False

        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        ' On a single-line If, everything after Else belongs to the Else branch, so SelectAll runs
        ' only when the date box gets focus.
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Copy fills a new row column by column from the current row, selects it, then gives it a
    ''' fresh id so it does not reuse the source header's id. A deleted current row is skipped
    ''' because its values can't be read.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                If _dataTable.Rows.Count <= 0 Then Exit Sub
                If CType(Bindings.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                Dim dr As DataRow = _dataTable.NewRow
                For i = 0 To _dataTable.Columns.Count - 1
                    dr(i) = CType(Bindings.Current, DataRowView).Row.Item(i)
                Next
                _dataTable.Rows.Add(dr)
                Bindings.Position = Libs.JS_fViewIndex(Bindings, dr)
                JS_ActionBar1.Status = JS_eStatus.AddNew
                txtDocumentID.Focus()

                lblMRowID.Text = JS_NewID()
                JS_sDataCopy(_detailDataTable, "RowID")
        End Select
    End Sub
#End Region

#Region " - Del  "
    ''' <summary>
    ''' Refreshes the entry state so DelEnable matches the record about to be deleted.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        Call LockEntry()
        If JS_ActionBar1.DelEnable = False Then Exit Sub
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document id and amount are captured before Del, because a successful delete moves
        ' the binding to another row and the controls then show that record.
        Dim _DocumentID As String = txtDocumentID.Text
        Dim _BaseAmt As Decimal = nudBaseAmt.Value
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocumentID, _BaseAmt)
    End Sub

    ''' <summary>
    ''' The row leaves the BindingSource only after the stored procedure succeeds. AcceptChanges
    ''' then clears the pending deletion so the table holds no deleted rows. If the last row was
    ''' removed, the selection moves to the new last row; otherwise the same index now shows the
    ''' next record. Example: 5 rows, deleting position 4 leaves Count 4, so the position becomes 3.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        ' Exec "CB_spPRRequest_Del @MRowID"
        Dim Arr() As SqlParameter = {New SqlParameter}
        With Arr(0)
            .ParameterName = "@MRowID" : .Value = lblMRowID.Text
        End With
        Dim _DocumentID As String = txtDocumentID.Text

        Dim _Position As Integer = Bindings.Position
        If JS_fExecuteNonQuery("CB_spPRRequest_Del", Arr, True) = True Then
            Del = True
            Bindings.RemoveAt(_Position)
            _dataTable.AcceptChanges()
            LockEdit()
            If _Position = Bindings.Count Then
                Bindings.Position = _Position - 1
            ElseIf _Position > 0 Then
                Bindings.Position = _Position
            End If
        End If
    End Function
#End Region

#Region " - Edit "
    ''' <summary>
    ''' The permission check is redone first. If the document date falls in a locked period, the
    ''' date box is focused and left enabled and the method stops. Otherwise the date is frozen and
    ''' the cursor goes to the branch.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit

        LoadDetail(lblMRowID.Text)
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        If Common.AP_DateLocked.Check(cldDocumentDate.Value) = True Then cldDocumentDate.Focus() : Exit Sub

        cldDocumentDate.Enabled = False
        cmbBranchID.Focus()
    End Sub
#End Region

#Region " - Befor Save - Update - Add  "
    ''' <summary>
    ''' The plain Or makes all five JS_fErrorPro calls run, so every failing control is marked at
    ''' once, not just the first. Each failure shows the first inner tab, where the errors are.
    ''' </summary>
    Private Function BefDetail() As Boolean
        Common.AP_Err.Clear()
        If JS_fErrorPro(nudOrglRate, Status, "") Or _
            JS_fErrorPro(cmbOrglID, Status, "") Or _
            JS_fErrorPro(txtMemoVN, Status, "") Or _
            JS_fErrorPro(cmbProfileID, Status, "") Or _
            JS_fErrorPro(cmbBranchID, Status, "") Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        ' DateDiff is negative when the request date is before the document date; a document on
        ' the 10th with a request on the 9th gives -1 and is rejected.
        If DateDiff(DateInterval.Day, cldDocumentDate.Value, cldRequestDate.Value) < 0 Then
            AP_Err.SetError(cldRequestDate, "Ngày yêu cầu chi tiền phải >= ngày lập đề xuất chi")
            SuperTabControl2.SelectedTabIndex = 0 : Return False
        End If
        ' ControlRequire runs only after all the header checks above have passed.
        If ControlRequire() = False Then Return False
        Return True
    End Function

#End Region

End Class
