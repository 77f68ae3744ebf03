Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

' Detail List (FMD): the list of hạng mục bảo trì kept through FM_clsDetailList, on the pattern of the master lists of 001
' (CF_frmComboList).
Public Class FM_frmDetailList
    ''' <summary>
    ''' Holds the loaded items, their BindingSource and the fields that DataDel and DataSave read
    ''' for the handlers below.
    ''' </summary>
    Private _List As New FM_clsDetailList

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

    Private Sub Bind()
        txtDetailID.DataBindings.Add(New Binding("Text", _List.BindSource, "DetailID", True))
        txtDetailName.DataBindings.Add(New Binding("Text", _List.BindSource, "DetailName", True))
        cmbModelID.DataBindings.Add(New Binding("Text", _List.BindSource, "ModelID", True))
        ' Null cycle days, cycle hours and alert value show as 0, and a null IsLocked shows as
        ' False.
        nudCycleDay.DataBindings.Add(New Binding("Value", _List.BindSource, "CycleDay", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        nudCycleHour.DataBindings.Add(New Binding("Value", _List.BindSource, "CycleHour", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        nudAlertValue.DataBindings.Add(New Binding("Value", _List.BindSource, "AlertValue", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        chkIsLocked.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsLocked", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    Private Sub LockEdit()
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _List.MenuAllow = MenuAllow
        ' The model list is filled before Find and Bind, so cmbModelID has its items when the
        ' binding sets it.
        FM_List.FM_sModelList(cmbModelID, "", True)
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        ' Clearing DataSource first forces the grid to rebind to the same BindingSource after the
        ' reload.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' The new row holds only nulls. Lock, cycle days, cycle hours and alert value are given
        ' defaults so Save reads set values from the controls.
        chkIsLocked.Checked = False
        nudCycleDay.Value = 0
        nudCycleHour.Value = 0
        nudAlertValue.Value = 0
        txtDetailID.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtDetailName.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Same repositioning as the other lists. Deleting index 4 of 5 moves to 3; deleting index
        ' 2 stays at 2, now the following row.
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.DetailID = txtDetailID.Text
        If Not _List.DataDel Then Exit Sub
        _List.BindSource.RemoveAt(RowIndex)
        LockEdit()
        If RowIndex = _List.BindSource.Count Then
            _List.BindSource.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            _List.BindSource.Position = RowIndex
        End If
        JS_sAuditLog(MenuID, "Delete", _List.DetailID, 0D)
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtDetailID, Status, "") OrElse _
            JS_fErrorPro(txtDetailName, Status, "") Then Return False
        ' Only a new item is checked for an existing ID. In edit mode the ID box is disabled.
        If Status = 2 AndAlso _List.DataExists(txtDetailID.Text) Then
            AP_Err.SetError(txtDetailID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtDetailID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' The mode is copied before saving so the audit entry names Add or Edit.
        Dim _StatusLc As Byte = Status
        With _List
            .DetailID = txtDetailID.Text
            .DetailName = txtDetailName.Text
            .ModelID = cmbModelID.Text
            .CycleDay = nudCycleDay.Value
            .CycleHour = nudCycleHour.Value
            .AlertValue = nudAlertValue.Value
            .IsLocked = chkIsLocked.Checked
            If Not .DataSave Then Exit Sub
        End With
        _List.BindSource.EndEdit()
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtDetailID.Text, 0D)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = CloseButton
        ' The ID change button is open only while browsing with edit rights. Edit mode disables
        ' the ID box, so an ID change goes through btnID.
        btnID.Enabled = (Status = 1 AndAlso CanEdit)
        If Status = 3 Then txtDetailID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        ' The print gets the form's RowID as its session ID along with MenuAllow.
        _List.SessionID = RowID
        _List.DataPrint()
    End Sub

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnID.Click
        With New ALL.JS_frmCFIDChange()
            ' The dialog starts with old and new ID equal to the current one and limited to the
            ' box's MaxLength. On OK the box takes the new ID.
            .TransID = "DetailID"
            .CFName = Me.Text
            .ID1 = txtDetailID.Text
            .ID2 = txtDetailID.Text
            .MaxLen = txtDetailID.MaxLength
            If .ShowDialog(Me) = DialogResult.OK Then txtDetailID.Text = .ID2
        End With
    End Sub
End Class
