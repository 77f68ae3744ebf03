Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

' Asset information (FML): the asset list with its record and, on the record tab, its maintenance plan,
' custody (transfer) history, spare parts and machine details.
Partial Public Class FM_frmAssetList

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
        For Each _Grid As JS_Grid In New JS_Grid() {dgvPlan, dgvTranfer, dgvPart, dgvCfg}
            ' Each sub-grid reads its columns under MenuID plus its name without the first three
            ' letters. With a menu ID of FML, dgvPlan reads FMLPlan, and the others give
            ' FMLTranfer, FMLPart and FMLCfg.
            Dim _Col As New JS_GridCol(MenuID & _Grid.Name.Substring(3), _Grid)
            _Grid.AutoGenerateColumns = False
            _Grid.AllowUserToAddRows = False
            _Grid.ReadOnly = True
        Next
    End Sub

    Private Sub Bind()
        txtAssetID.DataBindings.Add(New Binding("Text", _List.BindSource, "AssetID", True))
        txtAssetName.DataBindings.Add(New Binding("Text", _List.BindSource, "AssetName", True))
        txtBarcode.DataBindings.Add(New Binding("Text", _List.BindSource, "Barcode", True))
        cmbUMID.DataBindings.Add(New Binding("Text", _List.BindSource, "UMID", True))
        cmbModelID.DataBindings.Add(New Binding("Text", _List.BindSource, "ModelID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", _List.BindSource, "ObjectID", True))
        cmbMadeInID.DataBindings.Add(New Binding("Text", _List.BindSource, "MadeInID", True))
        ' A null BuyDate shows as Today. Null ModelYear and FMLife show as 0, and a null IsLocked
        ' shows as False.
        cldBuyDate.DataBindings.Add(New Binding("Value", _List.BindSource, "BuyDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        nudModelYear.DataBindings.Add(New Binding("Value", _List.BindSource, "ModelYear", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        nudFMLife.DataBindings.Add(New Binding("Value", _List.BindSource, "FMLife", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        txtRemarks.DataBindings.Add(New Binding("Text", _List.BindSource, "Remarks", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsLocked", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then JS_ActionBarList.Status = 1 Else JS_ActionBarList.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _List.MenuAllow = MenuAllow
        ' The combos are filled before Grid, Find and Bind, so their lists are there when the
        ' bindings set their Text.
        ComboCF.JS_sCFUMList(cmbUMID, "", True)
        FM_List.FM_sModelList(cmbModelID, "", True)
        DataLoad.JS_sObjectList(cmbObjectID, 2, 2)
        With cmbMadeInID
            ' The made-in combo runs its own query on CF_tblItemMadeInList ordered by MadeInID,
            ' with MadeInID as the value.
            .SQLValueMember = "MadeInID"
            .SQLSearchID = "CFMD"
            .SQLSource = "SELECT * FROM CF_tblItemMadeInList ORDER BY MadeInID"
            .DataLoad()
        End With
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBarList.BindingBar = _List.BindSource
        ' Clearing DataSource first makes the grid rebind to the same BindingSource after
        ' DataLoad.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.DoubleClick
        ' Index 1 of sptList is the record tab; Add and Edit switch to it too.
        sptList.SelectedTabIndex = 1
    End Sub

    ' The tabs of the record follow the asset shown.
    Private Sub txtAssetID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAssetID.TextChanged
        ' In add or edit mode (Status above 1) the tabs are not reloaded. Typing a new ID, or
        ' editing custody lines after btnTranferEdit, therefore keeps the lines in the grids until
        ' Save or Undo.
        If Status > 1 Then Exit Sub
        LoadDetail()
    End Sub

    Private Sub LoadDetail()
        ' Each detail object takes the asset ID, reloads and is rebound to its grid. The custody
        ' grid is then set back to read-only, since btnTranferEdit may have opened it.
        _Plan.AssetID = txtAssetID.Text : _Plan.DataLoad() : dgvPlan.DataSource = _Plan.DataList
        _Tranfer.AssetID = txtAssetID.Text : _Tranfer.DataLoad("") : dgvTranfer.DataSource = _Tranfer.DataList
        _Part.AssetID = txtAssetID.Text : _Part.DataLoad() : dgvPart.DataSource = _Part.DataList
        _CFG.AssetID = txtAssetID.Text : _CFG.DataLoad() : dgvCfg.DataSource = _CFG.DataList
        dgvTranfer.ReadOnly = True
    End Sub

    Private Sub cmbModelID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbModelID.SelectedIndexChanged
        ' The model name is read from the second column (index 1) of the selected model row.
        txtModelName.Text = cmbModelID.ColValue(1)
    End Sub

    Private Sub JS_ActionBarList_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.AddClick
        sptList.SelectedTabIndex = 1
        _List.DataList.Rows.Add()
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBarList.Status = 2
        chkIsLocked.Checked = False
        ' A new row holds nulls, so the lock box and buy date get explicit defaults that Save
        ' reads from the controls.
        cldBuyDate.Value = Today
        txtAssetID.Focus()
    End Sub

    Private Sub JS_ActionBarList_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.EditClick
        sptList.SelectedTabIndex = 1
        JS_ActionBarList.Status = 3
        txtAssetName.Focus()
    End Sub

    Private Sub JS_ActionBarList_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.DeleteClick
        ' Deleting the last row steps back one position. Deleting any other row keeps its index,
        ' which now holds the following row.
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.AssetID = txtAssetID.Text
        If Not _List.DataDel Then Exit Sub
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
        JS_sAuditLog(MenuID, "Delete", _List.AssetID, 0D)
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' Or evaluates all three checks even after one fails, unlike OrElse, which stops at the
        ' first.
        If JS_fErrorPro(txtAssetID, Status, "") Or JS_fErrorPro(txtAssetName, Status, "") Or _
           JS_fErrorPro(cmbModelID, Status, "") Then Return False
        ' Only a new asset is checked for an existing ID. Edit mode disables the ID box.
        If Status = 2 AndAlso _List.DataExists(txtAssetID.Text) Then
            AP_Err.SetError(txtAssetID, "Mã tài sản này đã tồn tại. Vui lòng kiểm tra lại.")
        txtAssetID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBarList_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.SaveClick
        If Not BefSave() Then Exit Sub
        ' The mode is copied before saving so the audit entry says Add or Edit by the mode the
        ' save started in.
        Dim _StatusLc As Byte = Status
        With _List
            .AssetID = txtAssetID.Text
            .AssetName = txtAssetName.Text
            .Barcode = txtBarcode.Text
            .UMID = cmbUMID.Text
            .ModelID = cmbModelID.Text
            .ObjectID = cmbObjectID.Text
            .MadeInID = cmbMadeInID.Text
            .BuyDate = cldBuyDate.Value
            .ModelYear = nudModelYear.Value
            .FMLife = nudFMLife.Value
            .Remarks = txtRemarks.Text
            .IsLocked = chkIsLocked.Checked
            If Not .DataSave Then Exit Sub
        End With
        ' Custody lines are saved only after the asset itself. If one fails, the asset is already
        ' stored and the form stays in edit mode with the lines still in the grid.
        If Not SaveTranfer() Then Exit Sub
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtAssetID.Text, 0D)
        LockEdit()
        ' The tabs are reloaded so they show what was stored by this save.
        LoadDetail()
    End Sub

    ' The custody lines edited after btnTranferEdit are saved one by one with the asset.
    Private Function SaveTranfer() As Boolean
        ' EndEdit commits the cell still being typed; otherwise its value would be missing from
        ' GetChanges.
        dgvTranfer.EndEdit()
        ' Only added or changed lines are taken. GetChanges gives Nothing when there are none, and
        ' the ?. gives Nothing when no list was loaded; both cases return True. Deleted lines
        ' never come here, as btnTranferDel removes them directly.
        Dim _Changes As DataTable = _Tranfer.DataList?.GetChanges(DataRowState.Added Or DataRowState.Modified)
        If _Changes Is Nothing Then Return True
        For Each _Row As DataRow In _Changes.Rows
            With _Tranfer
                .RowID = _Row("RowID")
                .DocumentID = JS_fIsNull(_Row("DocumentID"), "")
                .DocumentDate = _Row("DocumentDate")
                ' The asset ID comes from the record box, not from the line.
                .AssetID = txtAssetID.Text
                .ManagerID = JS_fIsNull(_Row("ManagerID"), "")
                .DepartmentID = JS_fIsNull(_Row("DepartmentID"), "")
                .BranchID = JS_fIsNull(_Row("BranchID"), "")
                .StatusID = JS_fIsNull(_Row("StatusID"), "")
                .Remarks = JS_fIsNull(_Row("Remarks"), "")
                .IsLocked = JS_fIsNull(_Row("IsLocked"), False)
                ' Lines are saved in order, and the first failure stops the loop with False. Lines
                ' saved before it stay saved.
                If Not .DataSave() Then Return False
            End With
        Next
        Return True
    End Function

    Private Sub JS_ActionBarList_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.UndoClick
        dgvList.Find()
        ' Undo reloads the list and the tabs, dropping custody lines added or changed since
        ' btnTranferEdit.
        LoadDetail()
    End Sub

    Private Sub JS_ActionBarList_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.StatusChanged
        dgvList.Enabled = CloseButton
        ' The ID change button works only while browsing with edit rights. Custody editing can
        ' start only from browsing, and returning to browsing puts the custody grid back to
        ' read-only.
        btnID.Enabled = (Status = 1 AndAlso CanEdit)
        btnTranferEdit.Enabled = Status <= 1 AndAlso CanEdit
        If Status = 3 Then txtAssetID.Enabled = False
        If Status <= 1 Then dgvTranfer.ReadOnly = True
    End Sub

    Private Sub JS_ActionBarList_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBarList.PrintClick
        _List.MenuAllow = MenuAllow
        _List.DataPrint()
    End Sub

    ' Opens the custody lines of the asset for editing; the asset's Save keeps them, Undo drops them.
    Private Sub btnTranferEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTranferEdit.Click
        If _List.BindSource.Count <= 0 Then Exit Sub
        sptDetail.SelectedTabIndex = 1
        ' Edit mode (Status 3) stops TextChanged from reloading the tabs, and StatusChanged
        ' disables the asset ID box while the lines are edited.
        JS_ActionBarList.Status = 3
        dgvTranfer.ReadOnly = False
        dgvTranfer.Focus()
    End Sub

    Private Sub btnTranferAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTranferAdd.Click
        If _List.BindSource.Count <= 0 Then Exit Sub
        ' This goes through btnTranferEdit first so the grid is open and the form is in edit mode.
        ' The new line stays Added, which SaveTranfer picks up, with a new RowID, this asset and
        ' today as its document date.
        btnTranferEdit_Click(sender, e)
        Dim _Row As DataRow = _Tranfer.DataList.NewRow()
        _Row("RowID") = JS_NewID() : _Row("AssetID") = txtAssetID.Text : _Row("DocumentDate") = Today : _Row("IsLocked") = False
        _Tranfer.DataList.Rows.Add(_Row)
    End Sub

    Private Sub btnTranferDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTranferDel.Click
        ' Deleting is allowed only while browsing. It goes straight to storage by RowID and then
        ' reloads the tabs, without waiting for Save.
        If dgvTranfer.CurrentRow Is Nothing OrElse Status > 1 Then Exit Sub
        If Not _Tranfer.DataDel(JS_fIsNull(dgvTranfer.Item("RowID", dgvTranfer.CurrentRow.Index).Value, "")) Then Exit Sub
        LoadDetail()
    End Sub

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnID.Click
        ' The dialog starts with old and new ID both set to the current one, limited to the box's
        ' MaxLength. On OK the new ID goes into the box, and since the form is browsing,
        ' TextChanged reloads the tabs for it.
        With New ALL.JS_frmCFIDChange()
            .TransID = "FMAssetID"
            .CFName = Me.Text
            .ID1 = txtAssetID.Text
            .ID2 = txtAssetID.Text
            .MaxLen = txtAssetID.MaxLength
            If .ShowDialog(Me) = DialogResult.OK Then txtAssetID.Text = .ID2
        End With
    End Sub
End Class
