Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs

Public Class CF_frmItemFactor
    ''' <summary>
    ''' Holds the rows of the last search. FindClick replaces it with a new table, and Add and Copy
    ''' append unsaved rows to it.
    ''' </summary>
    Private _dt As New DataTable
    ''' <summary>
    ''' Links _dt to both the grid and the edit controls. Its Position decides which row the item
    ''' combo, unit combo and factor box show.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' Set by the item list screen: the list opens on this item.
    ''' </summary>
    Public Property ItemID As String = ""

    ''' <summary>
    ''' Grid must run before the first Find, because it sets the SQLSelect and SQLOrder that the
    ''' grid's search works from.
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
            .SQLSelect = "SELECT * FROM CF_tblItemFactor"
            .SQLOrder = "ItemID"
        End With
    End Sub
    ''' <summary>
    ''' Called once, from Me_Load. A second call would bind the same control property twice, which
    ''' WinForms rejects with an exception.
    ''' </summary>
    Private Sub Bind()
        cmbItemID.DataBindings.Add(New Binding("Text", bds, "ItemID", True))
        cmbUMID.DataBindings.Add(New Binding("Text", bds, "UMID", True))
        nudFactor.DataBindings.Add(New Binding("Value", bds, "Factor", True))
    End Sub
    ''' <summary>
    ''' Sets Status 1 when bds has rows and 0 when it is empty. This returns the bar from add mode
    ''' (2) or edit mode (3), which the Add, Copy and Edit handlers set.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The item and unit lists are filled before Bind, so the bound combos already hold entries
        ' when the first row is shown.
        DataLoad.JS_sItemList(cmbItemID, 0)
        ComboCF.JS_sCFUMList(cmbUMID, "", True)
        Call Grid()
        If ItemID <> "" Then dgvList.Find(New JS_SearchBarValue("ItemID", ItemID)) Else dgvList.Find()
        Call Bind()
        ' The Copy entry sits under Add and reaches SubItemClick with the tag "Copy".
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing DataSource first makes the grid rebind even when bds was already its source.
        ' DataSourceChanged then fires and LockEdit runs again.
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The new row is last in _dt but may sit elsewhere in bds when the view is sorted, so its
        ' position is looked up through JS_fViewIndex.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' A new entry starts with factor 1.
        nudFactor.Value = 1
        cmbItemID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    ' Every column is copied, the key pair too. Saving the copy unchanged
                    ' therefore fails the duplicate check in BefSave: a copy of item A with unit
                    ' KG needs another item or unit before it can be saved.
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                cmbItemID.Focus()
        End Select
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim mSQL As String = "CF_spItemFactor_Del"
        Dim mParameter(1) As SqlClient.SqlParameter
        mParameter(0) = New SqlClient.SqlParameter("@ItemID", cmbItemID.Text)
        mParameter(1) = New SqlClient.SqlParameter("@UMID", cmbUMID.Text)
        ' Position and item code are read before RemoveAt, because removing the row moves bds and
        ' the bound combo then shows another row.
        Dim pos As Integer = bds.Position
        Dim mID As String = cmbItemID.Text
        If JS_fExecuteNonQuery(mSQL, mParameter, True) Then
            bds.RemoveAt(pos)
            Call LockEdit()
            ' Keeps the cursor near the deleted row. With 5 rows, deleting position 4 leaves 4
            ' rows and moves to 3; deleting position 2 stays at 2, which now holds the following
            ' row.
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
        cmbUMID.Focus()
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' OrElse stops at the first control that fails, so the unit is checked only when the item
        ' passes.
        If JS_fErrorPro(cmbItemID, Status, "") _
            OrElse JS_fErrorPro(cmbUMID, Status, "") Then
            Return False
        End If
        ' The key is the item and its unit together.
        If Status = 2 AndAlso JS_fReturnDataTable("SELECT ItemID FROM CF_tblItemFactor WHERE (ItemID=@ItemID) AND (UMID=@UMID)", _
                New String() {"@ItemID", "@UMID"}, New Object() {cmbItemID.Text, cmbUMID.Text}, False).Rows.Count > 0 Then
            ' The duplicate check runs only in add mode. In edit mode both key combos are
            ' disabled, so the pair cannot change.
            AP_Err.SetError(cmbItemID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            cmbItemID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        ' The audit action is picked from Status before LockEdit below sets the bar back to 1 or
        ' 0.
        Call JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), cmbItemID.Text, 0)
        Call LockEdit()
    End Sub
    Private Function Save() As Boolean
        Dim tmpReturn As Boolean = False
        Dim mComm As New SqlClient.SqlCommand
        Dim mConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim mTranx As SqlClient.SqlTransaction = Nothing
        Try
            mConnect.Open()
            ' The save is one stored procedure call in a transaction, committed only when the call
            ' returns without an exception.
            mTranx = mConnect.BeginTransaction("A")
            With mComm
                .Connection = mConnect
                ' Zero lets the command wait without a time limit.
                .CommandTimeout = 0
                .Transaction = mTranx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spItemFactor_Save"
                .Parameters.AddWithValue("@ItemID", cmbItemID.Text)
                .Parameters.AddWithValue("@UMID", cmbUMID.Text)
                .Parameters.AddWithValue("@Factor", nudFactor.Value)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            mTranx.Commit()
            ' The pending edit on the bound row is ended only after the commit, so a failed save
            ' leaves the row still in edit.
            bds.EndEdit()
            tmpReturn = True
        Catch ex As Exception
            ' mTranx is still Nothing when Open or BeginTransaction failed, so Rollback has its
            ' own Try. The first error is the one shown.
            Try : mTranx.Rollback() : Catch ex2 As Exception : End Try
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are closed and disposed whether the call succeeded or
            ' failed.
            mConnect.Close() : mConnect.Dispose() : mComm.Dispose()
        End Try
        Return tmpReturn
    End Function
#End Region

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Reloads from the database, which drops any unsaved added, copied or edited row.
        dgvList.Find()
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        ' In edit mode the item and unit, which together identify the row, cannot be changed.
        If Status = 3 Then cmbItemID.Enabled = False : cmbUMID.Enabled = False
    End Sub
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        ' Keeps the action bar state in step with whether the newly bound list has rows.
        Call LockEdit()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "CF"
            ' The report gets the query behind the current list, so it prints the same rows.
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    Private Sub cmbItemID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbItemID.SelectedIndexChanged
        ' Shows ColValue(1) of the chosen item as its name.
        txtItemName.Text = cmbItemID.ColValue(1)
    End Sub
    Private Sub cmbUMID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbUMID.SelectedIndexChanged
        ' Shows ColValue(1) of the chosen unit as its name.
        txtUMName.Text = cmbUMID.ColValue(1)
    End Sub
End Class
