' Maintains employee pregnancy records as a master list with a detail grid of stages whose alert
' dates count forward from the fetus date. Load builds both grids, fills the combos, runs the
' first search and binds the master controls to the list's BindingSource. Moving to a record
' changes lblMRowID, which reloads its details unless an add or edit is in progress. Saving checks
' the master fields and the detail rows, stamps both objects with one shared SessionID and MRowID,
' then saves details before the master.
Imports Cyvotor.Libs

Public Class HR_frmPregnant
    Dim _AP As New JS_APSetup
    ''' <summary>
    ''' Owns the master rows and the BindingSource that the list grid, the action bar and the bound
    ''' controls all share.
    ''' </summary>
    Dim _List As New HR_clsPregnant
    ''' <summary>
    ''' Holds the detail rows of whichever MRowID was last loaded; its DataList is reassigned to
    ''' dgvDetail on every load.
    ''' </summary>
    Dim _Detail As New HR_clsPregnantDetail
    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' Places the current period ID from _AP into a condition on P.PeriodID for the list
            ' grid.
            .SQLNoRow = "(P.PeriodID='" & _AP.PeriodID & "')"
        End With
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        ' The "D" suffix gives the detail grid a column layout kept apart from the list grid's.
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            ' The detail handlers below do nothing while this grid is read-only.
            .ReadOnly = False
            .CreatePanel()
        End With
    End Sub
    Private Sub Combo()
        JS_sHREmployeeList(cmbEmployeeID, "(Gender=1) AND (QuitID<='Q02')")
        ' Must run after GridDetail, because the PregnantID column has to exist before it can be
        ' cast and filled.
        Dim _ComboEx As JS_GridColComboEx = dgvDetail.Columns("PregnantID")
        JS_sHCPregnantList(_ComboEx, "")
    End Sub
    Private Sub Bind()
        ' lblMRowID is the hook for record changes: its TextChanged handler reloads the details.
        lblMRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "MRowID", True))
        lblEmpRowID.DataBindings.Add(New Binding("Text", _List.BindSource, "EmpRowID", True))
        cmbEmployeeID.DataBindings.Add(New Binding("Text", _List.BindSource, "EmployeeID", True))
        txtMemo.DataBindings.Add(New Binding("Text", _List.BindSource, "Memo", True))
        cldFetusDate.DataBindings.Add(New Binding("Value", _List.BindSource, "FetusDate", True))
    End Sub
    Private Sub LockEdit()
        ' Status 1 means records exist to act on and 0 means none; statuses above 1 are add and
        ' edit.
        If _List.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' Reloads the master rows with the search bar's where clause, rebinds the grid and the action
    ''' bar, then resets the status.
    ''' </summary>
    Private Sub Find()
        _List.SessionID = RowID
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub
    Private Sub DetailLoad()
        ' Reads MRowID from the bound label, so the label must already show the current record.
        _Detail.MRowID = lblMRowID.Text
        _Detail.DataLoad()
        dgvDetail.DataSource = _Detail.DataList
    End Sub

    Private _ControlCreated As Boolean
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs only on the first activation. Selecting tab 1 raises sptList_SelectedTabChanged,
        ' which shows the master tab and loads details before the list tab is selected again.
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        GridList()
        GridDetail()
        Combo()
        dgvList.Find()
        Bind()
    End Sub
    Private Function BefSave() As Boolean
        ' Stops the save when JS_fErrorPro reports a problem with the employee combo.
        If JS_fErrorPro(cmbEmployeeID, Status, "") Then Return False
        With _List
            ' Each save attempt gets a new SessionID, and the detail object reuses it below so
            ' both saves carry the same value.
            .SessionID = JS_NewID()
            .MRowID = lblMRowID.Text
            .EmpRowID = lblEmpRowID.Text
            .FetusDate = cldFetusDate.Value
            .Memo = txtMemo.Text
        End With
        With _Detail
            .SessionID = _List.SessionID
            .MRowID = _List.MRowID
            .EmpRowID = _List.EmpRowID
        End With
        Return True
    End Function

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find()
    End Sub
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub
    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While adding or editing, selecting the list tab is undone. Reloading details here would
        ' replace the rows being edited.
        If Status > 1 AndAlso sptList.SelectedTabIndex = 0 Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 Then
            If Status > 1 Then Exit Sub
            sptMaster.SelectedTabIndex = 0
            DetailLoad()
        End If
    End Sub
    Private Sub cmbEmployeeID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEmployeeID.SelectedIndexChanged
        ' Copies the row ID and the name from the selected employee's combo columns.
        lblEmpRowID.Text = cmbEmployeeID.ColValue("EmpRowID")
        txtEmployeeName.Text = cmbEmployeeID.ColValue("EmployeeName")
    End Sub
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        _List.MRowID = lblMRowID.Text
        ' The empty branches deliberately do nothing when editing or when the list tab is showing.
        If Status > 1 Then
        ElseIf sptList.SelectedTabIndex = 0 Then
        Else
            DetailLoad()
        End If
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' JS_fViewIndex finds the new row's position in the view, which can differ from its table
        ' index. Details load while the new row's MRowID is still blank, and the new ID is set
        ' after Status 2, so TextChanged does not reload again.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        DetailLoad()
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        cldFetusDate.Value = Today
        cmbEmployeeID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position and employee text are captured before removal for reselection and the audit
        ' log. Example: deleting position 2 of 3 rows leaves 2 rows, so the position moves to 1.
        Dim _Position As Integer = _List.BindSource.Position
        Dim _EmployeeText As String = cmbEmployeeID.Text
        _List.MRowID = lblMRowID.Text
        If _List.DataDel() Then
            _List.BindSource.RemoveAt(_Position)
            LockEdit()
            If _Position = _List.BindSource.Count Then
                _List.BindSource.Position = _Position - 1
            ElseIf _Position > 0 Then
                _List.BindSource.Position = _Position
            End If
            JS_sAuditLog(MenuID, "Delete", _EmployeeText, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        DetailLoad()
        ' Status 3 is edit mode; StatusChanged then locks the employee combo.
        JS_ActionBar1.Status = 3
        txtMemo.Focus()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        _List.MRowID = lblMRowID.Text
        _List.DataPrint()
    End Sub
    Private Sub JS_ActionBarList_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Master checks run first, then the detail rows. Details are saved before the master, and
        ' a failed detail save skips the master save. Status is still 2 or 3 when the audit action
        ' is chosen, because LockEdit resets it only afterwards.
        If Not BefSave() Then Exit Sub
        If Not DetailCheck() Then Exit Sub
        If Not _Detail.DataSave() Then Exit Sub
        With _List
            If .DataSave() Then
                _List.BindSource.EndEdit()
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), cmbEmployeeID.Text, 0)
                DetailLoad()
                LockEdit()
            End If
        End With
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
        End If
        ' The list grid and btnGet are always enabled opposite to each other, following
        ' CloseButton.
        dgvList.Enabled = CloseButton
        btnGet.Enabled = Not CloseButton
        If Status = 3 Then cmbEmployeeID.Enabled = False
    End Sub
    Private Sub JS_ActionBarList_UndoClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading from the source discards unsaved master and detail edits.
        Find()
        DetailLoad()
    End Sub
    '
    ' -------------------- Detail(Start)
    '
    Private Sub dgvDetail_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' A negative column index means a header cell, so no column name applies.
        If e.ColumnIndex < 0 Then Exit Sub
        If dgvDetail.ReadOnly Then Exit Sub
        Dim _Grid As JS_GridX = dgvDetail
        If _Grid.CurrentCell Is Nothing Then Exit Sub
        Dim _Name As String = _Grid.Columns(e.ColumnIndex).Name

        Select Case _Name
            Case "PregnantID"
                Dim _ColEx As JS_GridColComboEx = _Grid.Columns(e.ColumnIndex)
                If _ColEx.SelectedIndex < 0 Then Exit Select
                ' Assigning AlertStep raises this event again for the AlertStep column, which
                ' fills AlertDate in the same pass.
                _Grid("PregnantText", e.RowIndex).Value = _ColEx.ColValue("PregnantText")
                _Grid("AlertStep", e.RowIndex).Value = _ColEx.ColValue("AlertStep")
            Case "AlertStep"
                If JS_fIsNull(_Grid("AlertStep", e.RowIndex).Value, "").Equals("") Then Exit Select
                ' Example: a fetus date of 1 March with AlertStep 30 gives an AlertDate of 31
                ' March.
                _Grid("AlertDate", e.RowIndex).Value = CDate(cldFetusDate.Value).AddDays(_Grid("AlertStep", e.RowIndex).Value)
        End Select

    End Sub
    Private Sub dgvDetail_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If dgvDetail.ReadOnly Then Exit Sub
        With dgvDetail
            ' Only the last row matters. Once it has a PregnantID, a blank row is appended, so the
            ' grid keeps an empty row at the end for entry.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If JS_fIsNull(.Item("PregnantID", e.RowIndex).Value, "").Equals("") Then Exit Sub
            With _Detail
                JS_sDataAddRow(.DataList)
            End With
        End With
    End Sub
    Private Sub dgvDetail_Click(sender As Object, e As EventArgs) Handles dgvDetail.Click
        If dgvDetail.ReadOnly Then Exit Sub
        ' Clicking an empty editable grid creates its first blank row; focusing it does the same
        ' below.
        If dgvDetail.RowCount >= 1 Then Exit Sub
        With _Detail
            JS_sDataAddRow(.DataList)
        End With
    End Sub
    Private Sub dgvDetail_Enter(sender As Object, e As EventArgs) Handles dgvDetail.Enter
        If dgvDetail.ReadOnly Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        With _Detail
            JS_sDataAddRow(.DataList)
        End With
    End Sub
    '
    ' -------------------- Detail(End)
    '
    Private Function DetailCheck() As Boolean
        DetailCheck = True

        With dgvDetail
            .ErrorClear()
            For iRow As Integer = 0 To .RowCount - 1
                ' Only an empty PregnantID on the last row is allowed. Example: with rows A,
                ' blank, blank, row 1 is flagged and row 2 passes.
                If JS_fIsNull(.Item("PregnantID", iRow).Value, "").Equals("") AndAlso iRow = .RowCount - 1 Then
                Else
                    If JS_fIsNull(.Item("PregnantID", iRow).Value, "").Equals("") Then
                        .Item("PregnantID", iRow).ErrorText = "Ô này bắt buộc nhập."
                        DetailCheck = False
                    End If
                End If
            Next
        End With
        ' Shows the detail tab so the flagged cells are visible.
        If Not DetailCheck Then sptDetail.SelectedTabIndex = 0
    End Function
    Private Sub btnGet_Click(sender As Object, e As EventArgs) Handles btnGet.Click
        Dim _Fields() As String = {"@FetusDate"}
        Dim _Values() As Object = {cldFetusDate.Value}
        If _Detail.DataList Is Nothing Then _Detail.DataList = New DataTable
        ' The stored procedure builds detail rows from the fetus date and replaces the grid's
        ' current rows.
        _Detail.DataList = JS_fReturnDataTable("HR_spPregnantDetail_Get", _Fields, _Values, True)
        dgvDetail.DataSource = _Detail.DataList
    End Sub
End Class
