Imports DevComponents.AdvTree
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CF_frmItemList
    Inherits Cyvotor.Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnProImp2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtItemName2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label39 As Cyvotor.Libs.JS_Label

    ''' <summary>
    ''' Created with the form, so it is never Nothing when the form's own code first runs.
    ''' </summary>
    Dim _AP As New JS_APSetup 'Access Permission
    Private _ControlCreated As Boolean
    ''' <summary>
    ''' Both tables are created with the form, before the constructor body runs, so they exist
    ''' before any data is loaded. Code reading them must still cope with zero rows and zero
    ''' columns.
    ''' </summary>
    Dim _dt As New DataTable, _dtPro As New DataTable
    ''' <summary>
    ''' WithEvents means that assigning another BindingSource to this field moves every Handles
    ''' handler onto the new instance and detaches it from the old one.
    ''' </summary>
    Private WithEvents bds As New BindingSource
    ''' <summary>
    ''' True only while one factor handler is writing the other numeric box. Both handlers return at
    ''' once while it is set, and each clears it before calling FactorText.
    ''' </summary>
    Private _IsFactorChanging As Boolean = False
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch any control on this form.
    ''' ProgressChanged and RunWorkerCompleted are raised back on the calling thread when
    ''' RunWorkerAsync is started from the UI thread, so results are applied there.
    ''' </summary>
    Private WithEvents bwk As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Field initializers below this class's declarations have already run when this line executes,
    ''' but the controls exist only after InitializeComponent. Any setup that touches a control must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be gone, so the designer container is released only on the True
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form's own cleanup still runs when disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Form"
    ''' <summary>
    ''' Sets up the list grid before Me_Load calls dgvList.Find. AutoGenerateColumns is off, so the
    ''' grid shows only the columns defined for it, not every column the SELECT * returns. The grid
    ''' is read-only: rows are only picked there, and editing happens in the bound fields.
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
            ' The query is set here once. Later reloads call dgvList.Find from Me_Load, UndoClick
            ' and the tree without setting it again.
            .SQLSelect = "SELECT * FROM CF_tblItemList"
            .SQLOrder = "ItemID"
        End With
    End Sub
    ''' <summary>
    ''' Binds each field of the detail panel to a column of bds, with formatting enabled. Text boxes
    ''' and combos bind Text, numeric boxes bind Value, and check boxes bind Checked. The bindings
    ''' point at bds itself, not at _dt, so they stay valid when dgvList_FindClick swaps in a new
    ''' table, and they follow bds.Position. Bind must run only once, because WinForms throws on a
    ''' second binding to the same property of one control.
    ''' </summary>
    Private Sub Bind()
        ' txtID and txtItemID both show ItemID; Save, Delete and the other buttons read txtID
        ' only.
        txtID.DataBindings.Add(New Binding("Text", bds, "ItemID", True))
        txtItemID.DataBindings.Add(New Binding("Text", bds, "ItemID", True))
        txtItemName.DataBindings.Add(New Binding("Text", bds, "ItemName", True))
        txtItemName2.DataBindings.Add(New Binding("Text", bds, "ItemName2", True))
        txtBarcode.DataBindings.Add(New Binding("Text", bds, "Barcode", True))
        txtDimension.DataBindings.Add(New Binding("Text", bds, "Dimension", True))
        txtCapacity.DataBindings.Add(New Binding("Text", bds, "Capacity", True))
        txtWeight.DataBindings.Add(New Binding("Text", bds, "Weight", True))
        txtDescriptions.DataBindings.Add(New Binding("Text", bds, "Descriptions", True))
        cmbItemGrpID.DataBindings.Add(New Binding("Text", bds, "ItemGrpID", True))
        cmbInvUMID.DataBindings.Add(New Binding("Text", bds, "InvUMID", True))
        cmbVolUMID.DataBindings.Add(New Binding("Text", bds, "VolUMID", True))
        cmbPkgUMID.DataBindings.Add(New Binding("Text", bds, "PkgUMID", True))
        cmbStoreID.DataBindings.Add(New Binding("Text", bds, "StoreID", True))
        cmbInvAcctID.DataBindings.Add(New Binding("Text", bds, "InvAcctID", True))
        cmbInVATID.DataBindings.Add(New Binding("Text", bds, "InVATID", True))
        cmbOutVATID.DataBindings.Add(New Binding("Text", bds, "OutVATID", True))
        cmbJobID.DataBindings.Add(New Binding("Text", bds, "JobID", True))
        cmbStageID.DataBindings.Add(New Binding("Text", bds, "StageID", True))
        cmbACode1ID.DataBindings.Add(New Binding("Text", bds, "ACode1ID", True))
        cmbACode2ID.DataBindings.Add(New Binding("Text", bds, "ACode2ID", True))
        cmbACode3ID.DataBindings.Add(New Binding("Text", bds, "ACode3ID", True))
        cmbACode4ID.DataBindings.Add(New Binding("Text", bds, "ACode4ID", True))
        cmbACode5ID.DataBindings.Add(New Binding("Text", bds, "ACode5ID", True))
        cmbCateID.DataBindings.Add(New Binding("Text", bds, "CateID", True))
        cmbBrandID.DataBindings.Add(New Binding("Text", bds, "BrandID", True))
        cmbSeriesID.DataBindings.Add(New Binding("Text", bds, "SeriesID", True))
        cmbManuID.DataBindings.Add(New Binding("Text", bds, "ManuID", True))
        cmbMadeInID.DataBindings.Add(New Binding("Text", bds, "MadeInID", True))
        cmbInvMetd.DataBindings.Add(New Binding("Text", bds, "InvMetd", True))
        nudFactor1.DataBindings.Add(New Binding("Value", bds, "Factor1", True))
        nudFactor2.DataBindings.Add(New Binding("Value", bds, "Factor2", True))
        nudiFGood.DataBindings.Add(New Binding("Value", bds, "iFGood", True))
        nudImpPer.DataBindings.Add(New Binding("Value", bds, "ImpPer", True))
        nudExcPer.DataBindings.Add(New Binding("Value", bds, "ExcPer", True))
        nudzRatio1.DataBindings.Add(New Binding("Value", bds, "zRatio1", True))
        nudiFLevel.DataBindings.Add(New Binding("Value", bds, "iFLevel", True))
        chkIsFixedFactor.DataBindings.Add(New Binding("Checked", bds, "IsFixedFactor", True))
        chkIsBuy.DataBindings.Add(New Binding("Checked", bds, "IsBuy", True))
        chkIsSell.DataBindings.Add(New Binding("Checked", bds, "IsSell", True))
        chkIsFGood.DataBindings.Add(New Binding("Checked", bds, "IsFGood", True))
        chkIsHRM.DataBindings.Add(New Binding("Checked", bds, "IsHRM", True))
        chkIsERP.DataBindings.Add(New Binding("Checked", bds, "IsERP", True))
        chkIsSeri.DataBindings.Add(New Binding("Checked", bds, "IsSeri", True))
        chkIsColor.DataBindings.Add(New Binding("Checked", bds, "IsColor", True))
        chkIsLot.DataBindings.Add(New Binding("Checked", bds, "IsLot", True))
        chkIsSize.DataBindings.Add(New Binding("Checked", bds, "IsSize", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", bds, "IsLocked", True))
    End Sub
    ''' <summary>
    ''' Sets Status to 1 when bds has rows and to 0 when it is empty. AddClick sets 2 and EditClick
    ''' sets 3, and the same numbers are checked in BefSave, SaveClick and the group, invert, create
    ''' and tree handlers. LockEdit is therefore what returns the form to browsing after a save, a
    ''' delete or a reload.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else : JS_ActionBar1.Status = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills every lookup combo first, then sets up the grid, loads the list with dgvList.Find,
    ''' binds the fields and builds the group tree. cmbItemGrpID and cmbItemGrpID2 get the same
    ''' group list, and their SelectedIndexChanged handlers read columns of the selected group row
    ''' from it through ColValue.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExpandablePanel1.TitleText = Me.Text
        CF_ComboList.JS_sCFList(cmbItemGrpID, "CF_tblItemGrpList", "ItemGrpID", "CFIG", True)
        CF_ComboList.JS_sCFList(cmbItemGrpID2, "CF_tblItemGrpList", "ItemGrpID", "CFIG", True)
        ComboCF.JS_sCFUMList(cmbInvUMID, "", True)
        ComboCF.JS_sCFUMList(cmbVolUMID, "", True)
        ComboCF.JS_sCFUMList(cmbPkgUMID, "", True)
        ' Only accounts with IsInv=1 are offered as the item's stock account. The two VAT combos
        ' are split by IsOutput: 0 for the input VAT and 1 for the output VAT.
        ComboCF.JS_sCFAccountList(cmbInvAcctID, "(IsInv=1)", True, True)
        ComboCF.JS_sCFStoreList(cmbStoreID)
        ComboCF.JS_sCFVATList(cmbInVATID, "(IsOutput=0)", True)
        ComboCF.JS_sCFVATList(cmbOutVATID, "(IsOutput=1)", True)
        ComboCF.JS_sCFJobList(cmbJobID, "", True, True)
        ComboCF.JS_sCFStageList(cmbStageID, "", True)
        ComboCF.JS_sCFACode1List(cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(cmbACode5ID, "", True, True)
        CF_ComboList.JS_sCFList(cmbCateID, "CF_tblItemCateList", "CateID", "CFCT", True)
        CF_ComboList.JS_sCFList(cmbBrandID, "CF_tblItemBrandList", "BrandID", "CFBR", True)
        CF_ComboList.JS_sCFList(cmbSeriesID, "CF_tblItemSeriesList", "SeriesID", "CFSR", True)
        CF_ComboList.JS_sCFList(cmbManuID, "CF_tblItemManuList", "ManuID", "CFMN", True)
        CF_ComboList.JS_sCFList(cmbMadeInID, "CF_tblItemMadeInList", "MadeInID", "CFMD", True)
        ComboAP.JS_sAPSystemList(cmbInvMetd, "InvMetd")
        ' The two factors are each other's inverse, so they keep more decimals than a quantity.
        nudFactor1.DecimalPlaces = 6 : nudFactor2.DecimalPlaces = 6
        ' What the setup does not keep is not asked per item.
        chkIsColor.Visible = _AP.IsColor
        chkIsSize.Visible = _AP.IsItemSize
        chkIsLot.Visible = _AP.IsLot
        chkIsSeri.Visible = _AP.IsSeri
        Call Grid()
        dgvList.Find()
        Call Bind()
        Call LoadTree()
        ' Registers a Copy entry under Add with Ctrl+S. The "Copy" passed here is the value that
        ' JS_ActionBar1_SubItemClick matches in its Select Case.
        JS_ActionBar1.SubMenuAdd("Add", "Sao chép", "Copy", DevComponents.DotNetBar.eShortcut.CtrlS)
    End Sub
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2 is btnCreate's shortcut (its tooltip).
        If e.KeyCode = Keys.F2 AndAlso btnCreate.Enabled Then btnCreate.PerformClick()
    End Sub
    ''' <summary>
    ''' Runs after each search of the grid. The result becomes a fresh _dt, so a row that was added
    ''' and not saved is discarded. The grid is set to Nothing and then to bds, so it binds to the
    ''' new data from scratch. These assignments raise dgvList_DataSourceChanged, which calls
    ''' LockEdit, and LockEdit runs once more at the end, when bds already holds the new rows.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        _dt = Data.JS_fReturnDataTable(dgvList.SQLResult, False)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = Nothing
        dgvList.DataSource = bds
        Call LockEdit()
    End Sub
#End Region

#Region "Commands"
    ''' <summary>
    ''' Adds an empty row to _dt and moves bds to it. The row's place in the grid's view can differ
    ''' from its place in the table, so JS_fViewIndex looks up its view index instead of using
    ''' Rows.Count - 1. Status becomes 2 before the defaults are set, so
    ''' cmbItemGrpID_SelectedIndexChanged fills in the group's settings when a group is chosen next.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        ' The defaults go onto the controls, and Save reads the controls rather than the row, so
        ' these are the values sent. Choosing a group afterwards overwrites IsBuy, IsSell,
        ' IsFGood, IsHRM and IsERP with the group's flags. It does not change IsFixedFactor,
        ' IsLocked or the factors.
        chkIsBuy.Checked = True : chkIsSell.Checked = True : chkIsFGood.Checked = False
        chkIsERP.Checked = True : chkIsHRM.Checked = False : chkIsFixedFactor.Checked = False
        ' If Factor1 was not already 1, nudFactor1_ValueChanged also sets Factor2 to its inverse
        ' and rebuilds txtFactor.
        nudFactor1.Value = 1
        nudiFGood.Value = 0
        chkIsLocked.Checked = False
        cmbItemGrpID.Focus()
    End Sub
    ''' <summary>
    ''' The Copy entry copies every column of the current row, ItemID included, into a new row of
    ''' _dt and starts adding it. BefSave runs its existing-ID check when Status is 2, and the copy
    ''' keeps the source's ID, so the ID must be changed before the copy can be saved. That is why
    ''' focus goes to txtID. IsLocked is cleared so the copy starts unlocked.
    ''' </summary>
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                ' Both guards return without a message; an empty list or no current row leaves
                ' nothing to copy.
                If _dt.Rows.Count <= 0 Then Return
                If bds.Current Is Nothing Then Return
                Dim myRow As DataRow = _dt.NewRow
                For i As Integer = 0 To _dt.Columns.Count - 1
                    ' With a DataTable behind it, each item of bds is a DataRowView. Columns are
                    ' copied by position, which works because the new row comes from the same _dt
                    ' and has the same layout.
                    myRow(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(myRow)
                bds.Position = Libs.JS_fViewIndex(bds, myRow)
                JS_ActionBar1.Status = 2
                chkIsLocked.Checked = False
                txtID.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Deletes the current item through CF_spItemList_Del, using the ID in txtID. The position and
    ''' the ID are read before the call because, once the row is removed, the bound fields show
    ''' another row. Nothing is removed locally when the call returns False.
    ''' </summary>
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim mParameter(0) As SqlClient.SqlParameter
        mParameter(0) = New SqlClient.SqlParameter("@ItemID", txtID.Text)
        Dim pos As Integer = bds.Position
        Dim mItemID As String = txtID.Text
        If Data.JS_fExecuteNonQuery("CF_spItemList_Del", mParameter, True) Then
            bds.RemoveAt(pos)
            Call LockEdit()
            ' Example with 5 rows: deleting the last one (index 4) leaves 4 rows, so pos equals
            ' Count and the position becomes 3. Deleting index 2 keeps position 2, which is now
            ' the row that followed. Deleting index 0 sets nothing. Deleting the only row gives
            ' pos 0 equal to Count 0, so the position is set to -1.
            If pos = bds.Count Then
                bds.Position = pos - 1
            ElseIf pos > 0 Then
                bds.Position = pos
            End If
            ' The audit entry uses the ID that was saved before the row was removed.
            Call Subs.JS_sAuditLog(Me.MenuID, "Delete", mItemID, 0)
            ' Other screens pick items from the cache, so it is read again.
            If Not bwk.IsBusy Then bwk.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Status 3 makes JS_ActionBar1_StatusChanged disable txtID, so an edit is saved under the same
    ''' ID. While browsing, btnID is the control that changes an ID.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtItemName.Focus()
    End Sub
    ''' <summary>
    ''' Checks the fields before Save, clearing the previous error marks first. JS_fErrorPro is
    ''' called on txtID, txtItemName and cmbInvUMID in turn, and OrElse stops at the first one that
    ''' returns True, so only the first failing field is handled. The existing-ID check runs only
    ''' when adding, because txtID is locked while editing. ControlRequire gives the final answer.
    ''' </summary>
    Private Function BefSave() As Boolean
        AP_Err.Clear()
        If Funs.JS_fErrorPro(txtID, Status, "") _
            OrElse Funs.JS_fErrorPro(txtItemName, Status, "") _
            OrElse Funs.JS_fErrorPro(cmbInvUMID, Status, "") Then
            Return False
        End If
        ' An item kept in one unit has it as its second unit too, which the documents' lines compare.
        If cmbVolUMID.Text = "" Then cmbVolUMID.Text = cmbInvUMID.Text
        If Status = 2 AndAlso Data.JS_fExistID(txtID.Text, "CF_tblItemList", "ItemID") Then
            AP_Err.SetError(txtID, "Mã danh mục này đã tồn tại. Vui lòng kiểm tra lại.")
            txtID.Focus()
            Return False
        End If
        Return ControlRequire()
    End Function
    ''' <summary>
    ''' The order matters. The audit entry reads Status while it is still 2 or 3; LockEdit then sets
    ''' it to 1, so calling LockEdit first would log every save as Edit. The cache is read again on
    ''' the worker, and while an earlier refresh is still running no second one is started.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Return
        If Save() = False Then Return
        Call Subs.JS_sAuditLog(Me.MenuID, IIf(Status = 2, "Add", "Edit"), txtID.Text, 0)
        Call LockEdit()
        If Not bwk.IsBusy Then bwk.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Sends every field, read from the controls, to CF_spItemList_Save inside one transaction. It
    ''' returns True only when both the call and the commit succeed. The same procedure and
    ''' parameters serve both add and edit, with no status passed. CreatorID comes from JS_UserID.
    ''' </summary>
    Private Function Save() As Boolean
        Dim tmpReturn As Boolean = False
        Dim mComm As New SqlClient.SqlCommand
        Dim mConnect As New SqlClient.SqlConnection(AP_Code.CNN())
        Dim mTranx As SqlClient.SqlTransaction = Nothing
        Try
            mConnect.Open()
            mTranx = mConnect.BeginTransaction("A")
            With mComm
                .Connection = mConnect
                ' A CommandTimeout of 0 makes ADO.NET wait for the procedure with no time limit.
                .CommandTimeout = 0
                .Transaction = mTranx
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spItemList_Save"
                .Parameters.AddWithValue("@ItemID", txtID.Text)
                .Parameters.AddWithValue("@ItemName", txtItemName.Text)
                .Parameters.AddWithValue("@ItemName2", txtItemName2.Text)
                .Parameters.AddWithValue("@Barcode", txtBarcode.Text)
                .Parameters.AddWithValue("@Dimension", txtDimension.Text)
                .Parameters.AddWithValue("@Capacity", txtCapacity.Text)
                .Parameters.AddWithValue("@Weight", txtWeight.Text)
                .Parameters.AddWithValue("@Descriptions", txtDescriptions.Text)
                .Parameters.AddWithValue("@ItemGrpID", cmbItemGrpID.Text)
                .Parameters.AddWithValue("@InvUMID", cmbInvUMID.Text)
                .Parameters.AddWithValue("@VolUMID", cmbVolUMID.Text)
                .Parameters.AddWithValue("@PkgUMID", cmbPkgUMID.Text)
                .Parameters.AddWithValue("@StoreID", cmbStoreID.Text)
                .Parameters.AddWithValue("@InvAcctID", cmbInvAcctID.Text)
                .Parameters.AddWithValue("@InVATID", cmbInVATID.Text)
                .Parameters.AddWithValue("@OutVATID", cmbOutVATID.Text)
                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@StageID", cmbStageID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)
                .Parameters.AddWithValue("@CateID", cmbCateID.Text)
                .Parameters.AddWithValue("@BrandID", cmbBrandID.Text)
                .Parameters.AddWithValue("@SeriesID", cmbSeriesID.Text)
                .Parameters.AddWithValue("@ManuID", cmbManuID.Text)
                .Parameters.AddWithValue("@MadeInID", cmbMadeInID.Text)
                .Parameters.AddWithValue("@InvMetd", cmbInvMetd.Text)
                ' AddWithValue takes the SQL type from the value: text boxes and combos go as
                ' strings, numeric boxes as Decimal, and check boxes as Boolean.
                .Parameters.AddWithValue("@Factor1", nudFactor1.Value)
                .Parameters.AddWithValue("@Factor2", nudFactor2.Value)
                .Parameters.AddWithValue("@iFGood", nudiFGood.Value)
                .Parameters.AddWithValue("@ImpPer", nudImpPer.Value)
                .Parameters.AddWithValue("@ExcPer", nudExcPer.Value)
                .Parameters.AddWithValue("@zRatio1", nudzRatio1.Value)
                .Parameters.AddWithValue("@iFLevel", nudiFLevel.Value)
                .Parameters.AddWithValue("@IsFixedFactor", chkIsFixedFactor.Checked)
                .Parameters.AddWithValue("@IsBuy", chkIsBuy.Checked)
                .Parameters.AddWithValue("@IsSell", chkIsSell.Checked)
                .Parameters.AddWithValue("@IsFGood", chkIsFGood.Checked)
                .Parameters.AddWithValue("@IsHRM", chkIsHRM.Checked)
                .Parameters.AddWithValue("@IsERP", chkIsERP.Checked)
                .Parameters.AddWithValue("@IsSeri", chkIsSeri.Checked)
                .Parameters.AddWithValue("@IsColor", chkIsColor.Checked)
                .Parameters.AddWithValue("@IsLot", chkIsLot.Checked)
                .Parameters.AddWithValue("@IsSize", chkIsSize.Checked)
                .Parameters.AddWithValue("@IsLocked", chkIsLocked.Checked)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            ' EndEdit runs only after the commit, so a failed save does not end the pending edit
            ' of the bound row.
            mTranx.Commit()
            bds.EndEdit()
            tmpReturn = True
        Catch ex As Exception
            ' mTranx is still Nothing when Open or BeginTransaction fails, and Rollback can itself
            ' fail on a broken connection, so the rollback has its own empty Try. The user then
            ' sees the first error's message, and the function returns False.
            Try : mTranx.Rollback() : Catch ex2 As Exception : End Try
            Call Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on both success and failure. Close on a connection that never opened does
            ' nothing.
            mConnect.Close() : mConnect.Dispose() : mComm.Dispose()
        End Try
        Return tmpReturn
    End Function
    ''' <summary>
    ''' Undo reloads the list from the server. The new _dt drops any added row that was not saved,
    ''' and the controls show the stored values again.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        dgvList.Find()
    End Sub
    ''' <summary>
    ''' The grid is enabled exactly when the form's close button is. btnID, which changes an item's
    ''' ID, is usable only while browsing and only for users with edit rights.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        dgvList.Enabled = Me.CloseButton
        btnID.Enabled = (Status = 1 AndAlso CanEdit)
        If Status = 3 Then txtID.Enabled = False
    End Sub
    ''' <summary>
    ''' Opens the ID-change dialog with the current ID as both the old and the new value, and with
    ''' txtID's MaxLength as the length limit. Only an OK result writes the returned ID2 into txtID,
    ''' which is bound to ItemID.
    ''' </summary>
    Private Sub btnID_Click(sender As System.Object, e As System.EventArgs) Handles btnID.Click
        With New ALL.JS_frmCFIDChange()
            .MenuAllow = Me.MenuAllow
            .TransID = "ItemID"
            .CFName = Me.Text
            .ID1 = txtID.Text
            .ID2 = txtID.Text
            .MaxLen = txtID.MaxLength
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then _
                txtID.Text = .ID2
        End With
    End Sub
    ''' <summary>
    ''' Each change of the grid's data source, including those made in dgvList_FindClick, brings
    ''' Status back in line with the row count.
    ''' </summary>
    Private Sub dgvList_DataSourceChanged(sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        Call LockEdit()
    End Sub
    ''' <summary>
    ''' The report gets the same SQL as the grid's last search, so it prints the rows currently
    ''' listed, under this menu's report ID and print right.
    ''' </summary>
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        Dim mMenuRun As New JS_MenuRun()
        With mMenuRun
            .ReportID = Me.MenuID
            .ModuleID = "CF"
            .SQL = dgvList.SQLResult
            .CanPrt = CanPrt
        End With
        FR.MenuFR.JS_MenuFR(mMenuRun)
    End Sub
    ''' <summary>
    ''' Runs before each row is painted, and greys out locked items. Other rows are reset to
    ''' Color.Empty because a row's style stays set; a row whose IsLocked was cleared would
    ''' otherwise stay grey. The grid must have a column named IsLocked, whose value is passed
    ''' through JS_fC01 and compared with 1.
    ''' </summary>
    Private Sub dgvList_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgvList.RowPrePaint
        If Funs.JS_fC01(dgvList("IsLocked", e.RowIndex).Value) = 1 Then
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightGray
        Else
            dgvList.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Empty
        End If
    End Sub
    ''' <summary>
    ''' Started only from SaveClick and DeleteClick, and only when the worker is idle.
    ''' </summary>
    Private Sub bwk_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwk.DoWork
        ' Runs on a worker thread, so it must not touch any control.
        Call DataLoad.WelvotroCache("CFI")
    End Sub
#End Region

#Region "Item group, units and factors"
    ''' <summary>
    ''' A new item takes the settings of the group it is put in.
    ''' </summary>
    Private Sub cmbItemGrpID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbItemGrpID.SelectedIndexChanged
        ' Acts only while adding and only for a real selection. Moving through rows changes the
        ' bound combo's text, and this guard keeps that from ever overwriting a stored item. Each
        ' value comes from the selected group row of the combo's list, through ColValue. The
        ' analysis codes, the factors, IsFixedFactor and IsLocked are not taken from the group.
        If Status <> 2 OrElse cmbItemGrpID.SelectedIndex < 0 Then Return
        With cmbItemGrpID
            ' Setting the unit combos can raise their SelectedIndexChanged handlers, which rebuild
            ' txtFactor.
            cmbInvUMID.Text = .ColValue("InvUMID")
            cmbVolUMID.Text = .ColValue("VolUMID")
            cmbPkgUMID.Text = .ColValue("PkgUMID")
            cmbStoreID.Text = .ColValue("StoreID")
            cmbInvAcctID.Text = .ColValue("InvAcctID")
            cmbInVATID.Text = .ColValue("InVATID")
            cmbOutVATID.Text = .ColValue("OutVATID")
            cmbJobID.Text = .ColValue("JobID")
            cmbStageID.Text = .ColValue("StageID")
            cmbCateID.Text = .ColValue("CateID")
            cmbBrandID.Text = .ColValue("BrandID")
            cmbSeriesID.Text = .ColValue("SeriesID")
            cmbManuID.Text = .ColValue("ManuID")
            cmbMadeInID.Text = .ColValue("MadeInID")
            cmbInvMetd.Text = .ColValue("InvMetd")
            ' The flags arrive as text. Val turns a non-zero number into a checked box, and an
            ' empty value into 0, which leaves the box unchecked.
            chkIsBuy.Checked = (Val(.ColValue("IsBuy")) <> 0)
            chkIsSell.Checked = (Val(.ColValue("IsSell")) <> 0)
            chkIsFGood.Checked = (Val(.ColValue("IsFGood")) <> 0)
            chkIsHRM.Checked = (Val(.ColValue("IsHRM")) <> 0)
            chkIsERP.Checked = (Val(.ColValue("IsERP")) <> 0)
            chkIsSeri.Checked = (Val(.ColValue("IsSeri")) <> 0)
            chkIsColor.Checked = (Val(.ColValue("IsColor")) <> 0)
            chkIsLot.Checked = (Val(.ColValue("IsLot")) <> 0)
            chkIsSize.Checked = (Val(.ColValue("IsSize")) <> 0)
            nudiFGood.Value = Val(.ColValue("iFGood"))
            nudImpPer.Value = Val(.ColValue("ImpPer"))
            nudExcPer.Value = Val(.ColValue("ExcPer"))
            ' The group's column is zRatio, while the item's own field is zRatio1.
            nudzRatio1.Value = Val(.ColValue("zRatio"))
            nudiFLevel.Value = Val(.ColValue("iFLevel"))
        End With
    End Sub
    ''' <summary>
    ''' The code-making settings shown beside btnCreate are those of the group chosen there.
    ''' </summary>
    Private Sub cmbItemGrpID2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbItemGrpID2.SelectedIndexChanged
        ' Nothing here depends on Status, so the settings follow the chosen group in every mode.
        If cmbItemGrpID2.SelectedIndex < 0 Then Return
        With cmbItemGrpID2
            ' A number or bit the group leaves empty reads as "", which Val takes as 0.
            chkIsUseGrpID.Checked = (Val(.ColValue("IsUseGrpID")) <> 0)
            chkIsUseGrpName.Checked = (Val(.ColValue("IsUseGrpName")) <> 0)
            chkIsAutoByGrpID.Checked = (Val(.ColValue("IsAutoByGrpID")) <> 0)
            ' iLength is clamped into the box's range before it is assigned, because
            ' NumericUpDown.Value throws outside Minimum to Maximum. With a range of 1 to 10, a
            ' stored 15 gives 10 and an empty value gives 1.
            nudiLength.Value = Math.Min(Math.Max(CDec(Val(.ColValue("iLength"))), nudiLength.Minimum), nudiLength.Maximum)
            ' When btnCreate builds a prefix, DashText goes between the group ID and the rest of
            ' the code.
            txtDashText.Text = .ColValue("DashText")
        End With
    End Sub
    ''' <summary>
    ''' txtFactor depends on both units as well as on both factors, so a change to either unit
    ''' rebuilds it.
    ''' </summary>
    Private Sub cmbInvUMID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbInvUMID.SelectedIndexChanged
        Call FactorText()
    End Sub
    Private Sub cmbVolUMID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbVolUMID.SelectedIndexChanged
        Call FactorText()
    End Sub
    ''' <summary>
    ''' Factor 1->2 and factor 2->1 are each other's inverse; _IsFactorChanging keeps the two
    ''' handlers from setting each other again.
    ''' </summary>
    Private Sub nudFactor1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudFactor1.ValueChanged
        ' Example: setting Factor1 to 12 raises this handler. The flag is set and nudFactor2
        ' receives FactorInverse(12); that assignment raises nudFactor2_ValueChanged, which
        ' returns at once because of the flag. The flag is then cleared and txtFactor is rebuilt
        ' once. Without the flag, the two handlers would keep calling each other.
        If _IsFactorChanging Then Return
        _IsFactorChanging = True
        nudFactor2.Value = CF_ItemCode.FactorInverse(nudFactor1.Value)
        _IsFactorChanging = False
        Call FactorText()
    End Sub
    Private Sub nudFactor2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudFactor2.ValueChanged
        If _IsFactorChanging Then Return
        _IsFactorChanging = True
        nudFactor1.Value = CF_ItemCode.FactorInverse(nudFactor2.Value)
        _IsFactorChanging = False
        Call FactorText()
    End Sub
    ''' <summary>
    ''' txtFactor is not bound. It is rebuilt from the two unit combos and the two factors each time
    ''' one of them changes.
    ''' </summary>
    Private Sub FactorText()
        txtFactor.Text = CF_ItemCode.FactorText(cmbInvUMID.Text, cmbVolUMID.Text, nudFactor1.Value, nudFactor2.Value)
    End Sub
    ''' <summary>
    ''' Unit 1 and unit 2 change places, and so do their factors.
    ''' </summary>
    Private Sub btnInvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInvert.Click
        ' Works only while adding or editing. Example: unit 1 box and unit 2 piece, with factors
        ' 12 and its inverse, become piece and box. Factor1 takes the old Factor2, and
        ' nudFactor1_ValueChanged then sets Factor2 to the inverse of that value.
        If Status < 2 Then Return
        Dim _UMID As String = cmbInvUMID.Text
        cmbInvUMID.Text = cmbVolUMID.Text
        cmbVolUMID.Text = _UMID
        nudFactor1.Value = nudFactor2.Value
    End Sub
    Private Sub btnFactor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFactor.Click
        ' Needs an item ID and the separate CIF right; without either, the button does nothing.
        ' The dialog receives that right object and the ID.
        If txtID.Text = "" Then Return
        Dim _Allow As New JS_MenuAllow("CIF")
        If Not _Allow.Allow Then Return
        With New CF_frmItemFactor
            .MenuAllow = _Allow
            .ItemID = txtID.Text
            .ShowDialog(Me)
        End With
    End Sub
    ''' <summary>
    ''' Makes the next item code of the group chosen beside it (CF_ItemCode.NextItemID) and, when the
    ''' group says so, puts the group name in front of the item name.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreate.Click
        ' Works only while adding or editing, and only with a group chosen beside the button.
        ' Example: group NL, with IsUseGrpID checked and DashText "-", gives the prefix "NL-".
        ' With IsAutoByGrpID, only the IDs already in that group are passed to NextItemID;
        ' otherwise every item ID is passed. The query takes the group as a parameter.
        If Status < 2 OrElse cmbItemGrpID2.Text = "" Then Return
        Dim _Prefix As String = IIf(chkIsUseGrpID.Checked, cmbItemGrpID2.Text & txtDashText.Text, "")
        Dim _IDs As New List(Of String)
        Dim _List As DataTable
        If chkIsAutoByGrpID.Checked Then
            _List = Data.JS_fReturnDataTable("SELECT ItemID FROM CF_tblItemList WHERE (ItemGrpID=@ItemGrpID)", _
                                             New String() {"@ItemGrpID"}, New Object() {cmbItemGrpID2.Text}, False)
        Else
            _List = Data.JS_fReturnDataTable("SELECT ItemID FROM CF_tblItemList", False)
        End If
        For Each _Row As DataRow In _List.Rows
            _IDs.Add(Funs.JS_fIsNull(_Row("ItemID"), ""))
        Next
        ' The group chosen beside the button also becomes the item's group. While adding, that
        ' selection can raise cmbItemGrpID_SelectedIndexChanged, which fills in the group's
        ' settings.
        cmbItemGrpID.Text = cmbItemGrpID2.Text
        txtID.Text = CF_ItemCode.NextItemID(_Prefix, _IDs, nudiLength.Value, chkIsAutoByGrpID.Checked)
        If chkIsUseGrpName.Checked Then txtItemName.Text = CF_ItemCode.ItemNameOf(cmbItemGrpID2.ColValue(1), txtItemName.Text)
        txtID.Focus()
    End Sub
#End Region

#Region "Tree of item groups"
    ''' <summary>
    ''' Rebuilds the tree with one node per group under nodHome, ordered by ItemGrpID. Each node has
    ''' the group ID as its Name and "ID - name" as its text and tooltip. Nodes are cleared first so
    ''' a refresh adds no duplicates, and BeginUpdate and EndUpdate keep the tree from redrawing for
    ''' each node.
    ''' </summary>
    Private Sub LoadTree()
        Dim _Grp As DataTable = Data.JS_fReturnDataTable("SELECT ItemGrpID, ItemGrpName FROM CF_tblItemGrpList ORDER BY ItemGrpID", False)
        nodHome.Text = Me.Text
        nodHome.Nodes.Clear()
        tvTree.BeginUpdate()
        For Each _Row As DataRow In _Grp.Rows
            Dim _Node As New DevComponents.AdvTree.Node
            With _Node
                .Name = _Row("ItemGrpID")
                .Text = _Row("ItemGrpID") & " - " & _Row("ItemGrpName")
                .Tooltip = .Text
                .Style = styleDetail
                .Image = My.Resources.Child
            End With
            nodHome.Nodes.Add(_Node)
        Next
        tvTree.EndUpdate()
        tvTree.ExpandAll()
    End Sub
    ''' <summary>
    ''' A group lists its items; the top node lists them all.
    ''' </summary>
    Private Sub tvTree_NodeDoubleClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvTree.NodeDoubleClick
        ' Ignored while adding or editing, because the reload creates a new _dt and would drop the
        ' row being entered. A group node filters the list on ItemGrpID, using the node's Name.
        If Status >= 2 Then Return
        If e.Node Is nodHome Then
            dgvList.Find()
        Else
            dgvList.Find(New JS_SearchBarValue("ItemGrpID", e.Node.Name))
        End If
    End Sub
    ''' <summary>
    ''' The tree is built only at load and here, so groups added elsewhere appear only after a
    ''' refresh.
    ''' </summary>
    Private Sub mnuRefresh_Click(sender As Object, e As EventArgs) Handles mnuRefresh.Click
        Call LoadTree()
    End Sub
#End Region

#Region "Pictures, properties, customer names, tools"
    Private Sub btnPic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPic.Click
        ' Nothing opens without an item ID in txtID.
        If txtID.Text = "" Then Return
        With New CF_frmItemPicture
            .MenuAllow = MenuAllow
            ' The pictures' own grid layout (CFIP), with the item list's rights.
            .MenuID = "CFIP"
            .ItemID = txtID.Text
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnPro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPro.Click
        If txtID.Text = "" Then Return
        ' The properties dialog has its own right, CFPRO; without it the button does nothing.
        Dim _Allow As New JS_MenuAllow("CFPRO")
        If Not _Allow.Allow Then Return
        With New CF_frmItemProList
            .MenuAllow = _Allow
            .ItemID = txtID.Text
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnProImp1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProImp1.Click
        ' Only an OK result from the import dialog goes on, and the dialog is disposed before the
        ' import starts. CF_clsItemPro.DataImp1 does the import, and the audit entry is written
        ' only when it returns True. Unlike btnProImp2, the item list is not reloaded.
        Using dlg As New JS_frmImport(MenuID)
            If dlg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
        End Using
        Dim _Pro As New CF_clsItemPro With {.MenuAllow = MenuAllow}
        If _Pro.DataImp1() Then JS_sAuditLog(MenuID, "Import", "", 0)
    End Sub
    Private Sub btnProImp2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProImp2.Click
        Using dlg As New JS_frmImport(MenuID)
            If dlg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
        End Using
        ' The list itself is imported too, so it is read again.
        Dim _Pro As New CF_clsItemPro With {.MenuAllow = MenuAllow}
        ' In a single-line If, every statement after Then is conditional, so the reload and the
        ' audit entry both happen only when DataImp2 returns True.
        If _Pro.DataImp2() Then dgvList.Find() : JS_sAuditLog(MenuID, "Import", "", 0)
    End Sub
    Private Sub btnCus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCus.Click
        If txtID.Text = "" Then Return
        With New CF_frmItemCus
            .MenuAllow = MenuAllow
            .ItemID = txtID.Text
            .ShowDialog(Me)
        End With
    End Sub
    Private Sub btnCusImp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCusImp.Click
        Using dlg As New JS_frmImport(MenuID)
            If dlg.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
        End Using
        ' Follows the same pattern for customer names: the import class gets the form's rights,
        ' and the audit entry follows only a True result.
        Dim _Cus As New CF_clsItemCus With {.MenuAllow = MenuAllow}
        If _Cus.DataImp() Then JS_sAuditLog(MenuID, "Import", "", 0)
    End Sub
    ''' <summary>
    ''' The stock of the current item, through the instant stock dialog (as the document screens do).
    ''' </summary>
    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIVB.Click
        ' Builds an AP_ItemList holding the current item, with RowID as the session, JS_BranchID
        ' as the branch and iData set to 1. It then calls Del, Save and Print on that object, in
        ' that order.
        If txtID.Text = "" Then Return
        Dim _ItemList As New ALL.AP_ItemList
        With _ItemList
            .ItemID = txtID.Text
            .RowAdd()
            .SessionID = RowID
            .BranchID = JS_BranchID
            .iData = 1
            .Del()
            .Save()
            .Print()
        End With
    End Sub
    ''' <summary>
    ''' Attachments are listed under this menu's ID and the item's ID, and the item's name is passed
    ''' as EntryName.
    ''' </summary>
    Private Sub btnAT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAT.Click
        If txtID.Text = "" Then Return
        With New ALL.JS_frmFileEmbedList
            .MenuID = MenuID
            .MenuAllow = MenuAllow
            .EntryID = txtID.Text
            .EntryName = txtItemName.Text
            .ShowDialog(Me)
        End With
    End Sub
#End Region
End Class
