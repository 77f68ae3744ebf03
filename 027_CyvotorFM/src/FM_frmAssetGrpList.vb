Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

' Asset Grp List (FMG): the list of nhóm tài sản kept through FM_clsAssetGrpList, on the pattern of the master lists of 001
' (CF_frmComboList).
Public Class FM_frmAssetGrpList
    ''' <summary>
    ''' Holds the loaded list, its BindingSource and the fields that DataDel and DataSave read.
    ''' Every handler below works through this one instance.
    ''' </summary>
    Private _List As New FM_clsAssetGrpList

    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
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
    ''' Binds the edit boxes to the current row of the BindingSource, so moving in the grid changes
    ''' what they show. A null IsLocked is shown as False.
    ''' </summary>
    Private Sub Bind()
        txtAssetGrpID.DataBindings.Add(New Binding("Text", _List.BindSource, "AssetGrpID", True))
        txtAssetGrpName.DataBindings.Add(New Binding("Text", _List.BindSource, "AssetGrpName", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsLocked", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    Private Sub LockEdit()
        ' Status 0 leaves nothing to edit and 1 is browsing. Delete and Save call this so the bar
        ' matches the rows left.
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _List.MenuAllow = MenuAllow
        ' Bind runs after the first Find, which Undo also uses to reload the list, so the boxes
        ' attach to the BindingSource once it has been loaded.
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        ' Clearing DataSource first makes the grid rebind to the same BindingSource and rebuild
        ' its rows after the reload.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' The position is taken from the BindingSource for the new row, not from the row count,
        ' because a sorted or filtered view need not keep the table's order.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' The new row holds only nulls, so the lock box is given its default before the user
        ' types.
        chkIsLocked.Checked = False
        txtAssetGrpID.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtAssetGrpName.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position is kept before RemoveAt. Deleting index 4 of 5 rows leaves a count of 4, so the
        ' position steps back to 3. Deleting index 2 stays at 2, which now holds the following
        ' row.
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.AssetGrpID = txtAssetGrpID.Text
        If Not _List.DataDel Then Exit Sub
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
        JS_sAuditLog(MenuID, "Delete", _List.AssetGrpID, 0D)
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtAssetGrpID, Status, "") OrElse _
            JS_fErrorPro(txtAssetGrpName, Status, "") Then Return False
        ' The duplicate check is for add mode only. In edit mode StatusChanged disables the ID
        ' box, so the key cannot change.
        If Status = 2 AndAlso _List.DataExists(txtAssetGrpID.Text) Then
            AP_Err.SetError(txtAssetGrpID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtAssetGrpID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Status is copied before the save so the audit entry names Add or Edit by the mode the
        ' save began in. LockEdit then returns the bar to browsing.
        Dim _StatusLc As Byte = Status
        With _List
            .AssetGrpID = txtAssetGrpID.Text
            .AssetGrpName = txtAssetGrpName.Text
            .IsLocked = chkIsLocked.Checked
            If Not .DataSave Then Exit Sub
        End With
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtAssetGrpID.Text, 0D)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = CloseButton
        If Status = 3 Then txtAssetGrpID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        _List.DataPrint()
    End Sub
End Class
