' Maintains a list of checking categories: a searchable read-only grid plus bound text and check
' boxes let the user add, copy, edit, delete, save and print category records. _List owns both the
' data table and the BindingSource that the grid, the action bar and the detail controls all
' share, so moving its Position changes what every control shows. The action bar's Status drives
' the mode: LockEdit sets 1 or 0 from the row count, Add and Copy set 2, and Edit sets 3. BefSave
' and the save audit entry read Status to tell a new record from an edited one.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
''' <summary>
''' Add, Copy and Edit set the mode on the action bar, and the form's Status is read to choose
''' validation and the audit action.
''' </summary>
Public Class QC_frmCheckingCate

    ''' <summary>
    ''' Holds the loaded table (DataList) and the BindingSource the whole form binds to.
    ''' </summary>
    Private _List As New QC_clsCheckingCate

#Region "Sub & Function"
    Private Sub Grid()
        dgvList.Dock = DockStyle.Fill
        ' JS_GridCol is given the menu ID and the grid before the search panel is created.
        Dim dgv As New JS_GridCol(MenuID, dgvList)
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
        ' Each binding targets _List.BindSource, so the controls follow its current row.
        txtCateID.DataBindings.Add(New Binding("Text", _List.BindSource, "CateID", True))
        txtCateName1.DataBindings.Add(New Binding("Text", _List.BindSource, "CateName1", True))
        txtCateName2.DataBindings.Add(New Binding("Text", _List.BindSource, "CateName2", True))
        chkIsCalcPer.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsCalcPer", True))
        chkIsDebt.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsDebt", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", _List.BindSource, "IsLocked", True))
    End Sub

    Private Sub LockEdit()
        ' With at least one row the bar goes to status 1, otherwise 0.
        If _List.BindSource.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

#End Region

#Region "Event"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MenuAllow is copied before any load so _List has the form's permissions.
        _List.MenuAllow = MenuAllow
        Grid()
        dgvList.Find()
        Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", 131155)
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Reloads the table through the grid's current search filter and rebinds the grid and
        ' action bar to the shared source.
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource

        LockEdit()
    End Sub

#Region "Action Bar"
#Region "Add"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' Position is found from the row itself rather than from the table's last index, because
        ' the binding source's order can differ from the table's.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        ' New rows start with IsCalcPer and IsDebt ticked and IsLocked cleared.
        chkIsCalcPer.Checked = True
        chkIsDebt.Checked = True
        chkIsLocked.Checked = False
        txtCateID.Focus()
    End Sub
#End Region

#Region "Sub Add"
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _List.BindSource.Count <= 0 Then Exit Sub
                ' A current row already marked Deleted is not copied.
                If CType(_List.BindSource.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                Dim _Row As DataRow = _List.DataList.NewRow
                ' Every column is copied, CateID included, so an unchanged copy fails the
                ' duplicate check in BefSave.
                For i As Integer = 0 To _List.DataList.Columns.Count - 1
                    _Row(i) = CType(_List.BindSource.Current, DataRowView).Row(i)
                Next
                _List.DataList.Rows.Add(_Row)
                _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _Row)
                JS_ActionBar1.Status = 2

                chkIsLocked.Checked = False
                txtCateID.Focus()
        End Select
    End Sub
#End Region

#Region "Delete"
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position is saved before removal so the cursor can be placed afterwards; the ID is
        ' read before the delete.
        Dim RowIndex As Integer = _List.BindSource.Position
        _List.CateID = txtCateID.Text

        If _List.DataDel Then
            _List.BindSource.RemoveAt(RowIndex)
            LockEdit()
            ' When the last row was removed, the cursor moves back one: deleting index 2 of 3
            ' leaves 2 rows and selects index 1. Otherwise it stays at the same index, which now
            ' holds the next row.
            If RowIndex = _List.BindSource.Count Then
                _List.BindSource.Position = RowIndex - 1
            ElseIf RowIndex > 0 Then
                _List.BindSource.Position = RowIndex
            End If
            JS_sAuditLog(MenuID, "Delete", _List.CateID, 0D)
        End If
    End Sub
#End Region

#Region "Edit"
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 also disables txtCateID through StatusChanged, so the key cannot change during
        ' an edit.
        JS_ActionBar1.Status = 3
        txtCateName1.Focus()
    End Sub
#End Region

#Region "Save"
    Private Function BefSave() As Boolean
        If JS_fErrorPro(txtCateID, Status, "") OrElse _
            JS_fErrorPro(txtCateName1, Status, "") Then Return False

        ' The existence check runs only in status 2, so edits to an existing record are not
        ' blocked by their own ID.
        If Status = 2 AndAlso _List.DataExists(txtCateID.Text) Then
            AP_Err.SetError(txtCateID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtCateID.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub

        With _List
            .CateID = txtCateID.Text
            .CateName1 = txtCateName1.Text
            .CateName2 = txtCateName2.Text
            .IsCalcPer = chkIsCalcPer.Checked
            .IsDebt = chkIsDebt.Checked
            .IsLocked = chkIsLocked.Checked
            ' EndEdit commits the bound row only after DataSave succeeds. The audit action is read
            ' from Status before LockEdit resets it, so this order must be kept.
            If .DataSave Then
                _List.BindSource.EndEdit()
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtCateID.Text, 0D)
                LockEdit()
            End If
        End With
    End Sub
#End Region

#Region "Undo"
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Running the search again reloads the table, which discards unsaved added or changed
        ' rows.
        dgvList.Find()
    End Sub
#End Region

#Region "Status"
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = CloseButton
        If Status = 3 Then txtCateID.Enabled = False
    End Sub
#End Region

#Region "Print"
    Private Sub dgvList_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub

#End Region

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        _List.MenuAllow = MenuAllow
        _List.DataPrint()
    End Sub
#End Region

#End Region

    Private Sub dgvList_RowPrePaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Color.Empty is set explicitly so a row that is no longer locked loses the gray
        ' background.
        If JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
End Class
