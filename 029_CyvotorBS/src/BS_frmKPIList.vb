Imports Cyvotor.Libs

''' <summary>
''' Indicators through BS_clsKPIList: the search bar's filter loads the list
''' (BS_spKPIList_Find), the editors follow its BindSource, and Save, Delete and Print go through
''' the class.
''' </summary>
Public Class BS_frmKPIList
    ''' <summary>
    ''' Holds the indicator list, its BindSource and the current fields read by DataSave and
    ''' DataDel.
    ''' </summary>
    Private _KPI As New BS_clsKPIList

    ''' <summary>
    ''' The search bar is on because Find and Undo reload with its SQLWhere; rows are edited only
    ''' through the bound editors.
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
    ''' Each editor follows BindSource's current row; cmbGroupID is bound by its text, which holds
    ''' the GroupID.
    ''' </summary>
    Private Sub Bind()
        txtKPIID.DataBindings.Add(New Binding("Text", _KPI.BindSource, "KPIID", True))
        txtKPIName.DataBindings.Add(New Binding("Text", _KPI.BindSource, "KPIName", True))
        cmbGroupID.DataBindings.Add(New Binding("Text", _KPI.BindSource, "GroupID", True))
        txtUMName.DataBindings.Add(New Binding("Text", _KPI.BindSource, "UMName", True))
        txtRemarks.DataBindings.Add(New Binding("Text", _KPI.BindSource, "Remarks", True))
        chkIsMinus.DataBindings.Add(New Binding("Checked", _KPI.BindSource, "IsMinus", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _KPI.BindSource, "IsLocked", True))
    End Sub
    Private Sub LockEdit()
        ' Status is 1 when there are rows and 0 when the list is empty.
        If _KPI.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    ''' <summary>
    ''' The action bar is tied to the same BindSource as the grid; clearing DataSource before
    ''' setting it forces a rebind after each reload, and LockEdit then sets Status from the new row
    ''' count.
    ''' </summary>
    Private Sub ShowList()
        JS_ActionBar1.BindingBar = _KPI.BindSource
        dgvList.DataSource = Nothing
        dgvList.DataSource = _KPI.BindSource
        LockEdit()
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The class receives MenuAllow before its first load.
        _KPI.MenuAllow = MenuAllow
        ' The group box lists only unlocked groups in iRow order, showing two columns and keeping
        ' GroupID as its value; it is filled before Bind so the bound text finds its item.
        With cmbGroupID
            .ColumnShow = 2
            .SQLValueMember = "GroupID"
            .SQLTableName = "BS_tblGroupList"
            .SQLSource = "SELECT GroupID, GroupName FROM BS_tblGroupList WHERE (IsLocked=0) ORDER BY iRow"
            .DataLoad()
        End With
        Grid()
        ' The first load gives the BindingSource its columns before the editors bind to them.
        _KPI.DataLoad("")
        Bind()
        ShowList()
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _KPI.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' A blank row is added and located through the view, because a sorted or filtered
        ' BindSource may not show it last.
        _KPI.DataList.Rows.Add()
        _KPI.BindSource.Position = Libs.JS_fViewIndex(_KPI.BindSource, _KPI.DataList.Rows(_KPI.DataList.Rows.Count - 1))
        ' Status 2 means adding: BefSave then checks for a duplicate KPIID and SaveClick logs
        ' "Add"; a new indicator starts unlocked.
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        txtKPIID.Focus()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position is captured before DataDel so the same row is removed; nothing changes in the
        ' grid or log unless DataDel succeeds.
        Dim iRow As Integer = _KPI.BindSource.Position
        _KPI.KPIID = txtKPIID.Text
        If _KPI.DataDel() Then
            _KPI.BindSource.RemoveAt(iRow)
            LockEdit()
            Subs.JS_sAuditLog(MenuID, "Delete", _KPI.KPIID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 means editing; StatusChanged then disables the KPIID box so an existing key is
        ' never changed.
        JS_ActionBar1.Status = 3
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' Checks stop at the first empty required field, ID, name or group, so one error shows at
        ' a time.
        If Funs.JS_fErrorPro(txtKPIID, Status, "") OrElse _
           Funs.JS_fErrorPro(txtKPIName, Status, "") OrElse _
           Funs.JS_fErrorPro(cmbGroupID, Status, "") Then Return False
        ' The duplicate check runs only when adding, e.g. adding an ID that is already stored
        ' stops here with the error on the ID box.
        If Status = 2 AndAlso _KPI.DataExists(txtKPIID.Text) Then
            AP_Err.SetError(txtKPIID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtKPIID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        With _KPI
            .KPIID = txtKPIID.Text
            .KPIName = txtKPIName.Text
            .GroupID = cmbGroupID.Text
            .UMName = txtUMName.Text
            .Remarks = txtRemarks.Text
            .IsMinus = chkIsMinus.Checked
            .IsLocked = chkIsLocked.Checked
            ' If DataSave fails the row stays in edit and Status is kept, so the user can retry.
            If Not .DataSave() Then Exit Sub
        End With
        ' EndEdit commits the bound row only after the class has saved it.
        _KPI.BindSource.EndEdit()
        ' Status is read before LockEdit resets it to 0 or 1, so the log can tell "Add" from
        ' "Edit".
        Subs.JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtKPIID.Text, 0)
        LockEdit()
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloading with the grid's filter discards unsaved rows and edits.
        _KPI.DataLoad(dgvList.SQLWhere)
        ShowList()
    End Sub
    ''' <summary>
    ''' Disables the key box in edit mode only; after a save or undo LockEdit changes Status again.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        If Me.Status = 3 Then txtKPIID.Enabled = False
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _KPI.DataPrint()
    End Sub
End Class
