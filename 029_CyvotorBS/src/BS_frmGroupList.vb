Imports Cyvotor.Libs

''' <summary>
''' Indicator groups through BS_clsGroupList: the search bar's filter loads the list
''' (BS_spGroupList_Find), the editors follow its BindSource, and Save, Delete and Print go through
''' the class.
''' </summary>
Public Class BS_frmGroupList
    ''' <summary>
    ''' Holds the loaded list, its BindSource and the current fields that DataSave and DataDel work
    ''' from.
    ''' </summary>
    Private _Group As New BS_clsGroupList

    ''' <summary>
    ''' The search bar is on because dgvList_FindClick and UndoClick load with its SQLWhere; the
    ''' list itself is read-only and edited through the bound editors.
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
    ''' The editors follow BindSource's current row, so moving in the grid or action bar shows that
    ''' group's fields.
    ''' </summary>
    Private Sub Bind()
        txtGroupID.DataBindings.Add(New Binding("Text", _Group.BindSource, "GroupID", True))
        txtGroupName.DataBindings.Add(New Binding("Text", _Group.BindSource, "GroupName", True))
        nudiRow.DataBindings.Add(New Binding("Value", _Group.BindSource, "iRow", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _Group.BindSource, "IsLocked", True))
    End Sub
    Private Sub LockEdit()
        ' Status is 1 when there are rows and 0 when the list is empty.
        If _Group.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' The action bar navigates the same BindSource as the grid. Setting DataSource to Nothing
    ''' first makes the grid rebind even when the same source object is given again, and LockEdit
    ''' then sets Status from the reloaded count.
    ''' </summary>
    Private Sub ShowList()
        JS_ActionBar1.BindingBar = _Group.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _Group.BindSource
        LockEdit()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' MenuAllow is passed to the class before its first load.
        _Group.MenuAllow = MenuAllow
        Grid()
        ' The first load gives the BindingSource its columns before the editors bind to them.
        _Group.DataLoad("")
        Bind()
        ShowList()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _Group.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' A blank row is added to the table; its view index is looked up because a sorted or
        ' filtered view need not put the new row last.
        _Group.DataList.Rows.Add()
        _Group.BindSource.Position = Libs.JS_fViewIndex(_Group.BindSource, _Group.DataList.Rows(_Group.DataList.Rows.Count - 1))
        ' Status 2 marks adding, which BefSave uses to run the duplicate check and SaveClick to
        ' log "Add"; a new group starts unlocked.
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtGroupID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position is taken before DataDel so the same row is removed afterwards; the grid and
        ' audit log change only when DataDel reports success.
        Dim iRow As Integer = _Group.BindSource.Position
        _Group.GroupID = txtGroupID.Text
        If _Group.DataDel() Then
            _Group.BindSource.RemoveAt(iRow)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", _Group.GroupID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 marks editing, during which StatusChanged disables the GroupID box so the key
        ' cannot change.
        JS_ActionBar1.Status = 3
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' OrElse stops at the first failing field, so only that error is shown.
        If Funs.JS_fErrorPro(txtGroupID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtGroupName, Status, "") Then Return False
        ' Only a new group is checked for an existing GroupID; in edit mode the ID box is locked.
        If Status = 2 AndAlso _Group.DataExists(txtGroupID.Text) Then
            AP_Err.SetError(txtGroupID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtGroupID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        With _Group
            .GroupID = txtGroupID.Text
            .GroupName = txtGroupName.Text
            .iRow = nudiRow.Value
            .IsLocked = chkIsLocked.Checked
            ' A failed DataSave leaves the row in edit and Status unchanged, so the user can
            ' correct and save again.
            If Not .DataSave() Then Exit Sub
        End With
        _Group.BindSource.EndEdit()
        ' Status is read here, before LockEdit sets it back to 0 or 1, so the log tells an add
        ' from an edit.
        Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtGroupID.Text, 0)
        LockEdit()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading with the current filter drops any unsaved row or edits.
        _Group.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        If Me.Status = 3 Then txtGroupID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _Group.DataPrint()
    End Sub
End Class
