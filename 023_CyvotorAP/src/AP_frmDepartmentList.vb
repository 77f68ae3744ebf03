Imports Cyvotor.Libs

''' <summary>
''' Departments through AP_clsDepartmentList: the search bar's filter loads the list
''' (AP_spDepartmentList_Find), the editors follow its BindSource, and Save, Delete and Print go
''' through the class.
''' </summary>
Public Class AP_frmDepartmentList
    ''' <summary>
    ''' Owns the department table (DataList), its BindSource and the field values sent to the
    ''' procedures; the form reads controls into it and acts on its results.
    ''' </summary>
    Private _Dept As New AP_clsDepartmentList

    ''' <summary>
    ''' No query text is set here; the search bar's SQLWhere is passed to _Dept.DataLoad instead.
    ''' </summary>
    Private Sub Grid()
        Dim dgcMenu As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
        End With
    End Sub
    ''' <summary>
    ''' Every editor binds to _Dept.BindSource, so this must run after DataLoad has given that
    ''' source its columns. The number boxes bind Value and the check box binds Checked.
    ''' </summary>
    Private Sub Bind()
        txtDepartmentID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "DepartmentID", True))
        txtDepartmentName.DataBindings.Add(New Binding("Text", _Dept.BindSource, "DepartmentName", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "BranchID", True))
        txtManagerID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ManagerID", True))
        txtManagerName.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ManagerName", True))
        cmbSalaryAcctID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "SalaryAcctID", True))
        cmbCostAcctID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "CostAcctID", True))
        cmbJobID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "JobID", True))
        cmbCostID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "CostID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", _Dept.BindSource, "ACode5ID", True))
        nudiEmpMin.DataBindings.Add(New Binding("Value", _Dept.BindSource, "iEmpMin", True))
        nudiEmpAVG.DataBindings.Add(New Binding("Value", _Dept.BindSource, "iEmpAVG", True))
        nudiEmpMax.DataBindings.Add(New Binding("Value", _Dept.BindSource, "iEmpMax", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _Dept.BindSource, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Called after loads, deletes and saves to leave add or edit mode, based on how many rows
    ''' remain in BindSource.
    ''' </summary>
    Private Sub LockEdit()
        ' Status is 1 when there are rows and 0 when the list is empty.
        If _Dept.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The class receives the form's rights before any of its calls.
        _Dept.MenuAllow = MenuAllow
        ' The lookup lists are filled before the first load and before Bind.
        ComboAP.JS_sAPBranchList(cmbBranchID)
        ComboCF.JS_sCFAccountList(cmbSalaryAcctID, "", True)
        ComboCF.JS_sCFAccountList(cmbCostAcctID, "", True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True)
        ComboCF.JS_sCFCostList(cmbCostID, "", True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True)
        Grid()
        ' The first load gives the BindingSource its columns before the editors bind to them.
        _Dept.DataLoad("")
        Bind()
        ShowList()
    End Sub

    ''' <summary>
    ''' Shared by startup, search and undo. Clearing DataSource first makes the grid rebind even
    ''' when BindSource is the same object as before.
    ''' </summary>
    Private Sub ShowList()
        JS_ActionBar1.BindingBar = _Dept.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _Dept.BindSource
        LockEdit()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Both the empty filter at startup and this search filter go through DataLoad, which
        ' replaces DataList.
        _Dept.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' Adds a blank row straight into the class's table, then moves BindSource onto it through
        ' JS_fViewIndex rather than assuming it is the last index.
        _Dept.DataList.Rows.Add()
        _Dept.BindSource.Position = Libs.JS_fViewIndex(_Dept.BindSource, _Dept.DataList.Rows(_Dept.DataList.Rows.Count - 1))
        ' Status 2 marks adding; BefSave and the audit entry read it.
        JS_ActionBar1.Status = 2
        ' A new department starts in the signed-in branch, which its employees then take.
        cmbBranchID.Text = Common.JS_BranchID
        chkIsLocked.Checked = False
        txtDepartmentID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position is read before DataDel, because RemoveAt needs the row that was selected at the
        ' time of the click.
        Dim iRow As Integer = _Dept.BindSource.Position
        ' DataDel works from the class's DepartmentID, so the ID is copied from the box first; the
        ' same value is logged afterwards.
        _Dept.DepartmentID = txtDepartmentID.Text
        ' The row leaves BindSource only when DataDel returns True.
        If _Dept.DataDel() Then
            _Dept.BindSource.RemoveAt(iRow)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", _Dept.DepartmentID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
    End Sub
    ''' <summary>
    ''' Checks in order: a required ID and name (OrElse flags one error at a time), then a duplicate
    ''' ID when adding, then ControlRequire.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If Funs.JS_fErrorPro(txtDepartmentID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtDepartmentName, Status, "") Then Return False
        ' AndAlso means DataExists is queried only when adding; when editing, the ID box is
        ' disabled.
        If Status = 2 AndAlso _Dept.DataExists(txtDepartmentID.Text) Then
            AP_Err.SetError(txtDepartmentID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtDepartmentID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Every field is copied from the controls into _Dept, so edits not yet committed to
        ' BindSource are included in the save.
        With _Dept
            .DepartmentID = txtDepartmentID.Text
            .DepartmentName = txtDepartmentName.Text
            .BranchID = cmbBranchID.Text
            .ManagerID = txtManagerID.Text
            .ManagerName = txtManagerName.Text
            .SalaryAcctID = cmbSalaryAcctID.Text
            .CostAcctID = cmbCostAcctID.Text
            .JobID = cmbJobID.Text
            .CostID = cmbCostID.Text
            .ACode1ID = cmbACode1ID.Text
            .ACode2ID = cmbACode2ID.Text
            .ACode3ID = cmbACode3ID.Text
            .ACode4ID = cmbACode4ID.Text
            .ACode5ID = cmbACode5ID.Text
            .iEmpMin = nudiEmpMin.Value
            .AverageEmployees = nudiEmpAVG.Value
            .iEmpMax = nudiEmpMax.Value
            .IsLocked = chkIsLocked.Checked
            ' On a failed save the sub exits before EndEdit, so the row stays in edit and the
            ' status is unchanged.
            If Not .DataSave() Then Exit Sub
        End With
        _Dept.BindSource.EndEdit()
        ' Logged while Status still tells Add from Edit; LockEdit then resets it.
        Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtDepartmentID.Text, 0)
        LockEdit()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloads with the current search filter, which drops an unsaved added row and reverts
        ' edits.
        _Dept.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Ties the grid's Enabled to the form's CloseButton flag.
        dgvList.Enabled = Me.CloseButton
        ' The department ID is the key, so it cannot be changed while editing.
        If Me.Status = 3 Then txtDepartmentID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _Dept.DataPrint()
    End Sub
End Class
