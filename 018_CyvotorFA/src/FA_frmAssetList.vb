Imports Cyvotor.Libs
Imports System.Data.SqlClient

' Asset list (FAL): the assets (FA_tblAssetList) whose VAT, accounts and life the vouchers copy onto
' their lines, kept on the pattern of the master lists of 001 (CF_frmComboList).
Public Class FA_frmAssetList
    ''' <summary>
    ''' Holds the rows last returned by FA_spAssetList_Find. It is replaced on every find, so a row
    ''' that was added but not saved is dropped when the list reloads.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Sits between _dt and both the grid and the edit controls, so moving its Position moves every
    ''' bound editor to the selected asset.
    ''' </summary>
    Private WithEvents bds As New BindingSource

    ''' <summary>
    ''' Builds the read-only list grid with a search bar and no summary bar; the JS_GridCol object
    ''' is created against MenuID and dgvList before the options are set.
    ''' </summary>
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
    ''' Binds each editor to a column of bds. The null settings on FALife and IsLocked make a DBNull
    ''' cell show as 0 and unchecked, and write 0 and False back instead of DBNull. Load calls this
    ''' after dgvList.Find().
    ''' </summary>
    Private Sub Bind()
        txtAssetID.DataBindings.Add(New Binding("Text", bds, "AssetID", True))
        txtAssetName.DataBindings.Add(New Binding("Text", bds, "AssetName", True))
        cmbVATID.DataBindings.Add(New Binding("Text", bds, "VATID", True))
        cmbFAAcctID.DataBindings.Add(New Binding("Text", bds, "FAAcctID", True))
        cmbDepAcctID.DataBindings.Add(New Binding("Text", bds, "DepAcctID", True))
        cmbExpAcctID.DataBindings.Add(New Binding("Text", bds, "ExpAcctID", True))
        nudFALife.DataBindings.Add(New Binding("Value", bds, "FALife", True) With {.NullValue = 0D, .DataSourceNullValue = 0D})
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True) With {.NullValue = False, .DataSourceNullValue = False})
    End Sub

    ''' <summary>
    ''' Status 1 when bds holds at least one row, 0 when it is empty; called after each find, save
    ''' and delete to leave add or edit mode.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then JS_ActionBar1.Status = 1 Else JS_ActionBar1.Status = 0
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Fills the pickers: VAT codes with IsOutput=0, asset accounts starting with 21 but not
        ' 214, depreciation accounts starting with 214, and expense accounts starting with 6.
        ComboCF.JS_sCFVATList(cmbVATID, "(IsOutput=0)", True)
        ComboCF.JS_sCFAccountList(cmbFAAcctID, "(AccountID LIKE '21%') AND (AccountID NOT LIKE '214%')", True, True)
        ComboCF.JS_sCFAccountList(cmbDepAcctID, "(AccountID LIKE '214%')", True, True)
        ComboCF.JS_sCFAccountList(cmbExpAcctID, "(AccountID LIKE '6%')", True, True)
        ' Order matters: the grid is set up before Find fills it, and the bindings are added last.
        Grid()
        dgvList.Find()
        Bind()
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvList.FindClick
        ' Reloads with the search bar's WHERE text; pointing bds at the new table refreshes the
        ' grid and the editors together.
        _dt = JS_fReturnDataTable("FA_spAssetList_Find", {"@Where"}, {dgvList.SQLWhere}, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.AddClick
        ' Appends a blank row and moves bds to it through JS_fViewIndex, because a sorted or
        ' filtered view need not show the new row last.
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        ' Status 2 is add mode, which BefSave uses to run the duplicate-ID check; the defaults
        ' that follow start the new asset unlocked with a life of 0.
        JS_ActionBar1.Status = 2
        chkIsLocked.Checked = False
        nudFALife.Value = 0
        txtAssetID.Focus()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.EditClick
        ' Status 3 is edit mode; StatusChanged then disables txtAssetID, so the key cannot change
        ' while editing.
        JS_ActionBar1.Status = 3
        txtAssetName.Focus()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Position and ID are read before the delete, because RemoveAt changes both.
        Dim RowIndex As Integer = bds.Position
        Dim sDeletedID As String = txtAssetID.Text
        ' If the stored procedure fails, the row stays in the list.
        If Not JS_fExecuteNonQuery("FA_spAssetList_Del", {"@AssetID"}, {sDeletedID}, True) Then Exit Sub
        ' AcceptChanges removes the deleted row from _dt for good, so it no longer counts in the
        ' table.
        bds.RemoveAt(RowIndex) : _dt.AcceptChanges()
        LockEdit()
        ' Keeps the selection next to the removed row. With 3 rows, deleting index 2 leaves Count
        ' 2, so Position becomes 1. Deleting index 0 keeps Position 0, on the row that moved up.
        If RowIndex = bds.Count Then
            bds.Position = RowIndex - 1
        ElseIf RowIndex > 0 Then
            bds.Position = RowIndex
        End If
        JS_sAuditLog(MenuID, "Delete", sDeletedID, 0D)
    End Sub

    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' Uses Or rather than OrElse, so JS_fErrorPro runs for all five controls even after one of
        ' them returns True.
        If JS_fErrorPro(txtAssetID, Status, "") Or JS_fErrorPro(txtAssetName, Status, "") Or _
           JS_fErrorPro(cmbFAAcctID, Status, "") Or JS_fErrorPro(cmbDepAcctID, Status, "") Or _
           JS_fErrorPro(cmbExpAcctID, Status, "") Then Return False
        ' Runs only in add mode. It looks the ID up through the same find procedure with a WHERE
        ' on AssetID, doubling any quotes, and any row returned means the ID is already taken.
        If Status = 2 AndAlso JS_fReturnDataTable("FA_spAssetList_Find", {"@Where"}, {" WHERE (AssetID='" & Replace(txtAssetID.Text, "'", "''") & "')"}, True).Rows.Count > 0 Then
            AP_Err.SetError(txtAssetID, "Mã tài sản này đã tồn tại. Vui lòng kiểm tra lại.")
            txtAssetID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' Status is copied first because LockEdit resets it, and the audit entry must still tell
        ' an add from an edit.
        Dim _StatusLc As Byte = Status
        If Not JS_fExecuteNonQuery("FA_spAssetList_Save", _
                {"@AssetID", "@AssetName", "@VATID", "@FAAcctID", "@DepAcctID", "@ExpAcctID", "@FALife", "@IsLocked", "@CreatorID"}, _
                {txtAssetID.Text, txtAssetName.Text, cmbVATID.Text, cmbFAAcctID.Text, cmbDepAcctID.Text, cmbExpAcctID.Text, nudFALife.Value, chkIsLocked.Checked, JS_UserID}, True) Then Exit Sub
        ' Commits the bound values into the row only after the database call succeeds; when the
        ' call fails, the form stays in add or edit mode.
        bds.EndEdit()
        JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtAssetID.Text, 0D)
        LockEdit()
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo reloads the list from the database, which discards the added or edited row.
        dgvList.Find()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles JS_ActionBar1.StatusChanged
        ' The list grid is enabled only when CloseButton is true, and the asset ID stays locked in
        ' edit mode.
        dgvList.Enabled = CloseButton
        If Status = 3 Then txtAssetID.Enabled = False
    End Sub
End Class
