Imports Cyvotor.Libs
Partial Public Class CF_frmItemGrpList
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Sets up dgvList as a searchable list of item groups that can only be viewed, loaded from
    ''' CF_tblItemGrpList and sorted by group code.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol(Me.MenuID, Me.dgvList)

        With dgvList
            ' Only columns defined for the grid are shown, so SELECT * does not add one column per
            ' field of the table.
            .AutoGenerateColumns = False
            ' Rows cannot be added, deleted or edited in this grid.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            ' The query has no ORDER BY, so the sort order comes only from SQLOrder.
            .SQLSelect = "SELECT * FROM CF_tblItemGrpList"
            ' The list is sorted by ItemGrpID, so changing this changes the row order of the list.
            .SQLOrder = "ItemGrpID"
        End With
    End Sub
    ''' <summary>
    ''' Each field bound here is also sent to CF_spItemGrpList_Save under a parameter of the same
    ''' name, in the same order. A new field therefore needs a binding, a Save parameter and a
    ''' matching table column. Bind is called once, because binding a control property twice throws.
    ''' </summary>
    Private Sub Bind()
        ' Check boxes bind Checked, combos and text boxes bind Text, and numeric boxes bind Value.
        ' Each column name must match one returned by SELECT * on CF_tblItemGrpList.
        txtItemGrpID.DataBindings.Add(New Binding("Text", bds, "ItemGrpID", True))
        txtItemGrpName.DataBindings.Add(New Binding("Text", bds, "ItemGrpName", True))
        chkIsBuy.DataBindings.Add(New Binding("Checked", bds, "IsBuy", True))
        chkIsSell.DataBindings.Add(New Binding("Checked", bds, "IsSell", True))
        chkIsFGood.DataBindings.Add(New Binding("Checked", bds, "IsFGood", True))
        chkIsHRM.DataBindings.Add(New Binding("Checked", bds, "IsHRM", True))
        chkIsERP.DataBindings.Add(New Binding("Checked", bds, "IsERP", True))
        chkIsSeri.DataBindings.Add(New Binding("Checked", bds, "IsSeri", True))
        chkIsColor.DataBindings.Add(New Binding("Checked", bds, "IsColor", True))
        chkIsLot.DataBindings.Add(New Binding("Checked", bds, "IsLot", True))
        chkIsSize.DataBindings.Add(New Binding("Checked", bds, "IsSize", True))
        chkIsUseGrpID.DataBindings.Add(New Binding("Checked", bds, "IsUseGrpID", True))
        chkIsUseGrpName.DataBindings.Add(New Binding("Checked", bds, "IsUseGrpName", True))
        chkIsAutoByGrpID.DataBindings.Add(New Binding("Checked", bds, "IsAutoByGrpID", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
        cmbInvUMID.DataBindings.Add(New Binding("Text", bds, "InvUMID", True))
        cmbVolUMID.DataBindings.Add(New Binding("Text", bds, "VolUMID", True))
        cmbPkgUMID.DataBindings.Add(New Binding("Text", bds, "PkgUMID", True))
        cmbInvAcctID.DataBindings.Add(New Binding("Text", bds, "InvAcctID", True))
        cmbStoreID.DataBindings.Add(New Binding("Text", bds, "StoreID", True))
        cmbInVATID.DataBindings.Add(New Binding("Text", bds, "InVATID", True))
        cmbOutVATID.DataBindings.Add(New Binding("Text", bds, "OutVATID", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbStageID.DataBindings.Add(New Binding("Text", bds, "StageID", True))
        cmbCateID.DataBindings.Add(New Binding("Text", bds, "CateID", True))
        cmbBrandID.DataBindings.Add(New Binding("Text", bds, "BrandID", True))
        cmbSeriesID.DataBindings.Add(New Binding("Text", bds, "SeriesID", True))
        cmbManuID.DataBindings.Add(New Binding("Text", bds, "ManuID", True))
        cmbMadeInID.DataBindings.Add(New Binding("Text", bds, "MadeInID", True))
        cmbInvMetd.DataBindings.Add(New Binding("Text", bds, "InvMetd", True))
        nudiItem.DataBindings.Add(New Binding("Value", bds, "iItem", True))
        nudiFGood.DataBindings.Add(New Binding("Value", bds, "iFGood", True))
        nudImpPer.DataBindings.Add(New Binding("Value", bds, "ImpPer", True))
        nudExcPer.DataBindings.Add(New Binding("Value", bds, "ExcPer", True))
        nudzRatio.DataBindings.Add(New Binding("Value", bds, "zRatio", True))
        nudiFLevel.DataBindings.Add(New Binding("Value", bds, "iFLevel", True))
        nudiLength.DataBindings.Add(New Binding("Value", bds, "iLength", True))
        txtDashText.DataBindings.Add(New Binding("Text", bds, "DashText", True))
    End Sub
    ''' <summary>
    ''' Sets Status 1 when bds has rows and 0 when it is empty. This ends add mode (2) or edit mode
    ''' (3).
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Commands"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All lookup combos are filled before Grid, Find and Bind, so a bound combo already holds
        ' its entries when the first row is shown.
        ComboCF.JS_sCFUMList(cmbInvUMID, "", True)
        ComboCF.JS_sCFUMList(cmbVolUMID, "", True)
        ComboCF.JS_sCFUMList(cmbPkgUMID, "", True)
        ' Only accounts with IsInv=1 are offered as the inventory account.
        ComboCF.JS_sCFAccountList(cmbInvAcctID, "(IsInv=1)", True, True)
        ComboCF.JS_sCFStoreList(cmbStoreID)
        ' Input VAT codes are those with IsOutput=0, and output VAT codes those with IsOutput=1.
        ComboCF.JS_sCFVATList(cmbInVATID, "(IsOutput=0)", True)
        ComboCF.JS_sCFVATList(cmbOutVATID, "(IsOutput=1)", True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFStageList(cmbStageID, "", True)
        ' The category, brand, series, maker and origin combos are each filled from their own list
        ' table, keyed by the named column.
        CF_ComboList.JS_sCFList(cmbCateID, "CF_tblItemCateList", "CateID", "CFCT", True)
        CF_ComboList.JS_sCFList(cmbBrandID, "CF_tblItemBrandList", "BrandID", "CFBR", True)
        CF_ComboList.JS_sCFList(cmbSeriesID, "CF_tblItemSeriesList", "SeriesID", "CFSR", True)
        CF_ComboList.JS_sCFList(cmbManuID, "CF_tblItemManuList", "ManuID", "CFMN", True)
        CF_ComboList.JS_sCFList(cmbMadeInID, "CF_tblItemMadeInList", "MadeInID", "CFMD", True)
        ' The inventory method choices come from the system list stored under InvMetd.
        ComboAP.JS_sAPSystemList(cmbInvMetd, "InvMetd")
        Call Grid()
        dgvList.Find()
        Call Bind()
        ' The Copy entry sits under Add and reaches SubItemClick with the tag "Copy".
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' Clearing DataSource first makes the grid rebind even when bds was already its source, so
        ' DataSourceChanged fires and LockEdit runs again.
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
        ' Defaults for a new group: bought, sold and ERP on; finished good and HRM off. They are
        ' set after the move to the new row, so they land in the controls showing that row.
        chkIsBuy.Checked = True : chkIsSell.Checked = True : chkIsFGood.Checked = False
        chkIsERP.Checked = True : chkIsHRM.Checked = False
        nudiItem.Value = 1 : nudiFGood.Value = 0
        ' iLength starts at the highest value the box allows.
        nudiLength.Value = nudiLength.Maximum
        chkIsLocked.Checked = False
        txtItemGrpID.Focus()
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    ' Every column is copied, ItemGrpID too. BefSave rejects the copy in add mode
                    ' until the code is changed to one not yet in the table.
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                ' A copy always starts unlocked, whatever the source row had.
                chkIsLocked.Checked = False
                txtItemGrpID.Focus()
        End Select
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The delete is keyed by the group code alone.
        Dim mParameter(0) As SqlClient.SqlParameter
        mParameter(0) = New SqlClient.SqlParameter("@ItemGrpID", txtItemGrpID.Text)
        ' Position and code are read before RemoveAt, because removing the row moves bds and the
        ' bound text box then shows another row.
        Dim pos As Integer = bds.Position
        Dim mItemGrpID As String = txtItemGrpID.Text
        If Data.JS_fExecuteNonQuery("CF_spItemGrpList_Del", mParameter, True) Then
            bds.RemoveAt(pos)
            Call LockEdit()
            ' Keeps the cursor near the deleted row. With 5 rows, deleting position 4 moves to 3;
            ' deleting position 2 stays at 2, which now holds the following row.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            Call Subs.JS_sAuditLog(Me.MenuID, "Delete", mItemGrpID, 0)
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        ' The code box is disabled in edit mode, so editing starts at the name.
        txtItemGrpName.Focus()
    End Sub
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        ' OrElse stops at the first control that fails, so the name is checked only when the code
        ' passes.
        If Funs.JS_fErrorPro(txtItemGrpID, Status, "") _
            OrElse Funs.JS_fErrorPro(txtItemGrpName, Status, "") Then
            Return False
        End If
        ' The duplicate check runs only in add mode. An edit keeps its code, since the code box is
        ' disabled then and renaming goes through btnID.
        If Status = 2 AndAlso Data.JS_fExistID(txtItemGrpID.Text, "CF_tblItemGrpList", "ItemGrpID") Then
            AP_Err.SetError(txtItemGrpID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtItemGrpID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        ' The audit action is picked from Status before LockEdit below sets the bar back to 1 or
        ' 0.
        Call Subs.JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtItemGrpID.Text, 0)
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
                .CommandText = "CF_spItemGrpList_Save"
                ' Values are read from the controls, not from the bound row. CreatorID is added
                ' after the bound fields.
                .Parameters.AddWithValue("@ItemGrpID", txtItemGrpID.Text)
                .Parameters.AddWithValue("@ItemGrpName", txtItemGrpName.Text)
                .Parameters.AddWithValue("@IsBuy", chkIsBuy.Checked)
                .Parameters.AddWithValue("@IsSell", chkIsSell.Checked)
                .Parameters.AddWithValue("@IsFGood", chkIsFGood.Checked)
                .Parameters.AddWithValue("@IsHRM", chkIsHRM.Checked)
                .Parameters.AddWithValue("@IsERP", chkIsERP.Checked)
                .Parameters.AddWithValue("@IsSeri", chkIsSeri.Checked)
                .Parameters.AddWithValue("@IsColor", chkIsColor.Checked)
                .Parameters.AddWithValue("@IsLot", chkIsLot.Checked)
                .Parameters.AddWithValue("@IsSize", chkIsSize.Checked)
                .Parameters.AddWithValue("@IsUseGrpID", chkIsUseGrpID.Checked)
                .Parameters.AddWithValue("@IsUseGrpName", chkIsUseGrpName.Checked)
                .Parameters.AddWithValue("@IsAutoByGrpID", chkIsAutoByGrpID.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@InvUMID", cmbInvUMID.Text)
                .Parameters.AddWithValue("@VolUMID", cmbVolUMID.Text)
                .Parameters.AddWithValue("@PkgUMID", cmbPkgUMID.Text)
                .Parameters.AddWithValue("@InvAcctID", cmbInvAcctID.Text)
                .Parameters.AddWithValue("@StoreID", cmbStoreID.Text)
                .Parameters.AddWithValue("@InVATID", cmbInVATID.Text)
                .Parameters.AddWithValue("@OutVATID", cmbOutVATID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@StageID", cmbStageID.Text)
                .Parameters.AddWithValue("@CateID", cmbCateID.Text)
                .Parameters.AddWithValue("@BrandID", cmbBrandID.Text)
                .Parameters.AddWithValue("@SeriesID", cmbSeriesID.Text)
                .Parameters.AddWithValue("@ManuID", cmbManuID.Text)
                .Parameters.AddWithValue("@MadeInID", cmbMadeInID.Text)
                .Parameters.AddWithValue("@InvMetd", cmbInvMetd.Text)
                .Parameters.AddWithValue("@iItem", nudiItem.Value)
                .Parameters.AddWithValue("@iFGood", nudiFGood.Value)
                .Parameters.AddWithValue("@ImpPer", nudImpPer.Value)
                .Parameters.AddWithValue("@ExcPer", nudExcPer.Value)
                .Parameters.AddWithValue("@zRatio", nudzRatio.Value)
                .Parameters.AddWithValue("@iFLevel", nudiFLevel.Value)
                .Parameters.AddWithValue("@iLength", nudiLength.Value)
                .Parameters.AddWithValue("@DashText", txtDashText.Text)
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
            Call Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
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
        ' The code change button works only on a row in view mode (Status 1), and only when
        ' CanEdit is set.
        btnID.Enabled = (Status = 1 AndAlso CanEdit)
        If Status = 3 Then txtItemGrpID.Enabled = False
    End Sub
    Private Sub btnID_Click(sender As System.Object, e As System.EventArgs) Handles btnID.Click
        ' Opens the code change dialog with the current code as both ID1 and ID2, and with the
        ' text box's length limit. The dialog's ID2 is written back into txtItemGrpID only when it
        ' closes with OK.
        With New ALL.JS_frmCFIDChange()
            .MenuAllow = Me.MenuAllow
            .TransID = "ItemGrpID"
            .CFName = Me.Text
            .ID1 = txtItemGrpID.Text
            .ID2 = txtItemGrpID.Text
            .MaxLen = txtItemGrpID.MaxLength
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then _
                txtItemGrpID.Text = .ID2
        End With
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
    Private Sub dgvList_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        ' Locked groups are painted light gray. The else branch sets the row back to Color.Empty,
        ' since a row's DefaultCellStyle keeps its colour between paints and an unlocked row would
        ' otherwise stay gray. This needs a grid column named IsLocked.
        If Funs.JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
    ''' <summary>
    ''' While a group is entered, inventory unit 2 starts as unit 1.
    ''' </summary>
    Private Sub cmbInvUMID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbInvUMID.SelectedIndexChanged
        ' VolUMID is filled only when Status is 2 or higher, as in add and edit, and only while it
        ' is empty. Moving between rows in view mode therefore changes no data, and a unit already
        ' chosen is kept.
        If Status >= 2 AndAlso cmbVolUMID.Text = "" Then cmbVolUMID.Text = cmbInvUMID.Text
    End Sub
End Class
