Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

''' <summary>
''' Maintains CF_tblItemPro rows. There is one row per ItemID, holding head-office codes and names,
''' dimensions, weight, capacity, area, style, size and colour. Searches load a DataTable bound
''' through one BindingSource. Saves and deletes go through CF_clsItemPro, built from the control
''' values each time.
''' </summary>
Public Class CF_frmItemProList
    ''' <summary>
    ''' Rows of the last search, including new or copied rows not yet saved.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Shared by the grid, the bound controls and the action bar navigation.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set by the item list screen: the list opens on this item.
    ''' </summary>
    Public Property ItemID As String = ""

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
            ' Base query and sort key for the grid search. The resulting SQLResult is reused for
            ' printing.
            .SQLSelect = "SELECT * FROM CF_tblItemPro"
            .SQLOrder = "ItemID"
        End With
    End Sub
    Private Sub Bind()
        ' The combo binds by Text, so the stored ItemID is shown even if it is not selected from
        ' the list.
        cmbItemID.DataBindings.Add(New Binding("Text", bds, "ItemID", True))
        txtHQItemID.DataBindings.Add(New Binding("Text", bds, "HQItemID", True))
        txtHQItemName1.DataBindings.Add(New Binding("Text", bds, "HQItemName1", True))
        txtHQItemName2.DataBindings.Add(New Binding("Text", bds, "HQItemName2", True))
        ' TLenght and BLenght are column names exactly as the table has them; the bindings and the
        ' save must use the same spelling.
        nudTLenght.DataBindings.Add(New Binding("Value", bds, "TLenght", True))
        nudTWidth.DataBindings.Add(New Binding("Value", bds, "TWidth", True))
        nudBLenght.DataBindings.Add(New Binding("Value", bds, "BLenght", True))
        nudBWidth.DataBindings.Add(New Binding("Value", bds, "BWidth", True))
        nudHeight.DataBindings.Add(New Binding("Value", bds, "Height", True))
        nudWeight.DataBindings.Add(New Binding("Value", bds, "Weight", True))
        nudCapacity.DataBindings.Add(New Binding("Value", bds, "Capacity", True))
        nudAcreage.DataBindings.Add(New Binding("Value", bds, "Acreage", True))
        txtStyle.DataBindings.Add(New Binding("Text", bds, "Style", True))
        txtSizeID.DataBindings.Add(New Binding("Text", bds, "SizeID", True))
        cmbColorID.DataBindings.Add(New Binding("Text", bds, "ColorID", True))
    End Sub
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both combos are filled before Bind so the bound Text values have lists to match against.
        DataLoad.JS_sItemList(cmbItemID, 0)
        ComboCF.JS_sCFColorList(cmbColorID, "", True)
        Call Grid()
        ' When a caller set ItemID, the first search is filtered to that item; otherwise it is
        ' unfiltered.
        If ItemID <> "" Then dgvList.Find(New JS_SearchBarValue("ItemID", ItemID)) Else dgvList.Find()
        Call Bind()
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        ' Each search replaces _dt, so unsaved rows from before are discarded.
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' The grid source is cleared first so the grid rebinds to the same BindingSource.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The new row is located by its index in the BindingSource view, which may be ordered
        ' differently from the table.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' Each numeric field of the new row starts as DBNull, so every numeric box is set to 0 for
        ' the new entry.
        nudTLenght.Value = 0
        nudTWidth.Value = 0
        nudBLenght.Value = 0
        nudBWidth.Value = 0
        nudHeight.Value = 0
        nudWeight.Value = 0
        nudCapacity.Value = 0
        nudAcreage.Value = 0
        cmbItemID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                ' Nothing is copied when there is no row or no current item.
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                Dim myRow As DataRow = _dt.NewRow
                ' Every column is copied, ItemID included. Because ItemID must be unique, the copy
                ' cannot be saved until a different item is chosen.
                For i As Integer = 0 To _dt.Columns.Count - 1
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                cmbItemID.Focus()
        End Select
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The delete is keyed by the ItemID shown in the combo for the current row.
        Dim _Pro As New CF_clsItemPro With {.MenuAllow = MenuAllow, .ItemID = cmbItemID.Text}
        ' The position and ID are taken before removal, since both change afterwards.
        Dim pos As Integer = bds.Position
        Dim mID As String = cmbItemID.Text
        If _Pro.DataDel() Then
            bds.RemoveAt(pos)
            Call LockEdit()
            ' With 3 rows, deleting position 2 moves to 1. Deleting position 1 stays at 1, now the
            ' next row. Deleting the only row leaves -1.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            Call JS_sAuditLog(Me.MenuID, "Delete", mID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtHQItemID.Focus()
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' Only ItemID is checked here; other required fields are left to ControlRequire.
        If JS_fErrorPro(cmbItemID, Status, "") Then
            Return False
        End If
        ' The existence check runs only in status 2 (add or copy). In edit status the combo is
        ' disabled, so the key cannot change.
        If Status = 2 AndAlso JS_fExistID(cmbItemID.Text, "CF_tblItemPro", "ItemID") Then
            AP_Err.SetError(cmbItemID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            cmbItemID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        ' Add or Edit is decided before LockEdit resets the action bar status.
        Call JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), cmbItemID.Text, 0)
        Call LockEdit()
    End Sub
    ''' <summary>
    ''' The item's properties are written through CF_clsItemPro (CF_spItemPro_Save).
    ''' </summary>
    Private Function Save() As Boolean
        Dim _Pro As New CF_clsItemPro
        With _Pro
            .MenuAllow = MenuAllow
            .ItemID = cmbItemID.Text
            .HQItemID = txtHQItemID.Text
            .HQItemName1 = txtHQItemName1.Text
            .HQItemName2 = txtHQItemName2.Text
            .TLenght = nudTLenght.Value
            .TWidth = nudTWidth.Value
            .BLenght = nudBLenght.Value
            .BWidth = nudBWidth.Value
            .Height = nudHeight.Value
            .Weight = nudWeight.Value
            .Capacity = nudCapacity.Value
            .Acreage = nudAcreage.Value
            .Style = txtStyle.Text
            .SizeID = txtSizeID.Text
            .ColorID = cmbColorID.Text
            ' A failed DataSave returns before EndEdit, so the bound edit stays pending and the
            ' row in the grid is not committed.
            If .DataSave() = False Then Return False
        End With
        bds.EndEdit()
        Return True
    End Function
#End Region

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reruns the search; because ItemID is not passed here, the reload is not filtered to
        ' that item.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' Locking the key in edit status keeps the update aimed at the existing row.
        If Status = 3 Then cmbItemID.Enabled = False
    End Sub
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "CF"
            ' The report runs the grid's current query, so it prints the rows currently found.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    Private Sub cmbItemID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbItemID.SelectedIndexChanged
        ' The item name is the combo's second column for the chosen item.
        txtItemName.Text = cmbItemID.ColValue(1)
    End Sub
    Private Sub cmbColorID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbColorID.SelectedIndexChanged
        ' The colour name comes from the second column of the colour combo.
        txtColorName.Text = cmbColorID.ColValue(1)
    End Sub
End Class
