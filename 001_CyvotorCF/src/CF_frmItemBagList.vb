Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Public Class CF_frmItemBagList
    ''' <summary>
    ''' Wraps the table, the BindingSource and the database calls; the form only moves values
    ''' between its controls and this object.
    ''' </summary>
    Private _List As New CF_clsItemBagList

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
        ' All bindings go to _List.BindSource, the same source the grid and action bar use.
        txtBagID.DataBindings.Add(New Binding("Text", _List.BindSource, "BagID", True))
        txtBagText1.DataBindings.Add(New Binding("Text", _List.BindSource, "BagText1", True))
        txtBagText2.DataBindings.Add(New Binding("Text", _List.BindSource, "BagText2", True))
        nudBagStd.DataBindings.Add(New Binding("Value", _List.BindSource, "BagStd", True))
        nudBinQty.DataBindings.Add(New Binding("Value", _List.BindSource, "BinQty", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsLocked", True))
    End Sub
    Private Sub LockEdit()
        ' Status 1 while the list has rows, 0 when empty.
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MenuAllow is passed on before any load or print.
        _List.MenuAllow = MenuAllow
        Grid()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Unlike a direct select, only the grid's WHERE part is handed to DataLoad.
        _List.DataLoad(dgvList.SQLWhere)
        JS_ActionBar1.BindingBar = _List.BindSource
        ' Clearing first forces the grid to rebind to the same BindSource.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' Positions through BindSource because the row's table index may differ from its view
        ' index.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' Defaults for a new bag: zero for both numbers and unlocked, set after the position
        ' change so the binding refresh does not overwrite them.
        nudBagStd.Value = 0
        nudBinQty.Value = 0
        chkIsLocked.Checked = False
        txtBagID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _List.DataList.Rows.Count <= 0 Then Exit Sub
                If _List.BindSource.Current Is Nothing Then Exit Sub
                Dim _Row As DataRow = _List.DataList.NewRow
                For i As Integer = 0 To _List.DataList.Columns.Count - 1
                    ' Copies every column, BagID included; only the lock flag is reset, so the
                    ' duplicate key must be changed before BefSave passes.
                    _Row(i) = CType(_List.BindSource.Current, DataRowView).Row(i)
                Next
                _List.DataList.Rows.Add(_Row)
                _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _Row)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtBagID.Focus()
        End Select
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim RowIndex As Integer = _List.BindSource.Position
        Dim sDeletedID As String = txtBagID.Text
        ' DataDel works from _List.BagID, so the key is set before the call and kept in sDeletedID
        ' for the log.
        _List.BagID = sDeletedID
        If _List.DataDel Then
            _List.BindSource.RemoveAt(RowIndex)
            LockEdit()
            ' Same repositioning as a list delete: the last row moves the cursor up one, any other
            ' keeps its index.
            If RowIndex = _List.BindSource.Count Then
                _List.BindSource.Position = RowIndex - 1
            ElseIf RowIndex > 0 Then
                _List.BindSource.Position = RowIndex
            End If
            JS_sAuditLog(MenuID, "Delete", sDeletedID, 0D)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtBagText1.Focus()
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If JS_fErrorPro(txtBagID, Status, "") OrElse _
            JS_fErrorPro(txtBagText1, Status, "") Then Return False
        ' Existence is checked only when adding (Status 2).
        If Status = 2 AndAlso _List.DataExists(txtBagID.Text) Then
            AP_Err.SetError(txtBagID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtBagID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Control values are copied into _List before DataSave; the bound row is finished with
        ' EndEdit only when the save succeeds.
        With _List
            .BagID = txtBagID.Text
            .BagText1 = txtBagText1.Text
            .BagText2 = txtBagText2.Text
            .BagStd = nudBagStd.Value
            .BinQty = nudBinQty.Value
            .IsLocked = chkIsLocked.Checked
            If .DataSave Then
                _List.BindSource.EndEdit()
                ' Status is still 2 or 3 here because LockEdit runs afterwards.
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtBagID.Text, 0D)
                LockEdit()
            End If
        End With
    End Sub
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = CloseButton
        ' Edit mode (3) disables the key box.
        If Status = 3 Then txtBagID.Enabled = False
    End Sub
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        ' MenuAllow is set again right before printing.
        _List.DataPrint()
    End Sub
    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Greys locked rows and resets others to Color.Empty, since the row style otherwise keeps
        ' its last colour.
        If JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
End Class
