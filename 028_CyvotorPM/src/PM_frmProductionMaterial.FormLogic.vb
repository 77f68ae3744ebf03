Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.ComboAP
Imports Cyvotor.Libs.ComboCF
Imports Cyvotor.Libs.DataLoad

''' <summary>
''' The material plan's list, grids, bindings, start-up, checks, quantities, save, print and numbering on
''' the PM_spProductionMaterial procedures: products asked (F), products to make (P, from the norms) and
''' the materials they need (M).
''' </summary>
Partial Public Class PM_frmProductionMaterial
    Inherits Cyvotor.Libs.JS_Form

#Region "Grids"
    ''' <summary>
    ''' Builds the list filter from the current period and this transaction, doubling any apostrophe
    ''' so each value stays one SQL string literal.
    ''' </summary>
    Private Sub Grid()
        ListGrid(dgvList, MenuID, "(P.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')", "(P.TransID='" & Replace(TransID, "'", "''") & "')")
        ' When iPri is above 1, the list is further limited to documents created by the signed-in
        ' user.
        If iPri > 1 Then dgvList.SQLException &= " AND (P.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
    End Sub


    ''' <summary>
    ''' Binds the header controls to the current row of bds, so moving the position refreshes them
    ''' all. The change of lblMRowID is what drives LockEntry and LoadDetail.
    ''' </summary>
    Private Sub Bind()
        lblMRowID.DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        lblStampID.DataBindings.Add(New Binding("Text", bds, "StampID", True))
        lblSOID.DataBindings.Add(New Binding("Text", bds, "SOID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        ' A null DocumentDate shows as today, and clearing the date writes today back to the row
        ' instead of DBNull.
        cldDocumentDate.DataBindings.Add(New Binding("Value", bds, "DocumentDate", True) With {.NullValue = Today, .DataSourceNullValue = Today})
        txtMemoVN.DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", bds, "MemoEG", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", bds, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", bds, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        cmbExecutorID.DataBindings.Add(New Binding("Text", bds, "ExecutorID", True))
        cmbiApp.DataBindings.Add(New Binding("Text", bds, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", bds, "iStatus", True))
    End Sub

    ''' <summary>
    ''' The action bar gets Status 1 when the list has at least one row and 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' _Entry has to exist before ButtonStatus, which hands it to the status button. _Trans and
    ''' _Stamp are used later by Add, Save and LoadDetail.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _Trans = New JS_Trans(TransID)
        _Entry = New JS_Entry(TransID)
        _Stamp = New JS_Stamp(TransID)
        JS_sAPProfileList(cmbProfileID, TransID)
        JS_sAPBranchList(cmbBranchID, "", True, True)
        JS_sAPSystemList(cmbiApp, "iApp", "")
        JS_sAPSystemList(cmbiStatus, "iPMStatus", "")
        JS_sAPUserList(cmbExecutorID, "(IsGroup=0)", True)
        JS_sObjectList(cmbObjectID, 0, 2)

        Grid()
        LineGrid(dgvF, MenuID & "F")
        ' Only the asked-products grid gets item and color combo sources here.
        JS_sItemList(CType(dgvF.Columns("FItemID"), JS_GridColComboEx), 3)
        JS_sCFColorList(CType(dgvF.Columns("FColorID"), JS_GridColComboEx), "", True)
        LineGrid(dgvP, MenuID & "P")
        LineGrid(dgvM, MenuID & "M")
        ' The material grid bar is keyed on RowID. Its data table is attached later, in
        ' LoadDetail.
        JS_GridBarM.DataGrid = dgvM
        JS_GridBarM.PKID = "RowID"

        dgvList.Find()
        Bind()
        ButtonStatus()
        MenuAdd()
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the _ControlCreated flag limits this
    ''' to one pass. The pass visits each tab page once and then returns to the list.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _ControlCreated Then Exit Sub
        tabList.SelectedTabIndex = 1
        SuperTabControl2.SelectedTabIndex = 1 : SuperTabControl2.SelectedTabIndex = 0
        tabDetail.SelectedTabIndex = 2 : tabDetail.SelectedTabIndex = 1 : tabDetail.SelectedTabIndex = 0
        tabList.SelectedTabIndex = 0
        _ControlCreated = True
    End Sub

    Private Sub tabList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabList.SelectedTabChanged
        ' While adding or editing (Status above 1) the list page cannot be chosen. Switching to
        ' the detail page in view mode loads the current document's lines.
        If Status > 1 AndAlso tabList.SelectedTabIndex = 0 Then tabList.SelectedTabIndex = 1
        If tabList.SelectedTabIndex = 1 AndAlso Status <= 1 Then LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' In view mode a row change refreshes permissions. Lines load here only if the detail page is
    ''' already shown; otherwise the tab handler loads them on switching.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Status > 1 Then Exit Sub
        LockEntry()
        If tabList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Both ItemClick and ExpandChange route to ButtonStatus_Click, which uses the sender's Tag as
    ''' the action code.
    ''' </summary>
    Private Sub ButtonStatus()
        btnStatus = New JS_StatusButton
        btnStatus.Entry = _Entry
        btnStatus.SubItem()
        tabList.Tabs.Add(btnStatus)
        AddHandler btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ButtonStatus(CStr(sender.Tag))
    End Sub

    ''' <summary>
    ''' Each Update pair changes the grid or combo only when it returns True. AT and MSG first
    ''' switch to the detail page so the dialog gets the current entry. LockEntry runs after every
    ''' code to refresh the buttons.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP" : If _Entry.Update(1, 2) Then cmbiApp.SelectedValue = 2
            Case "RL" : If _Entry.Update(1, 1) Then cmbiApp.SelectedValue = 1
            Case "CL" : If _Entry.Update(2, 1) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = True
            Case "OP" : If _Entry.Update(2, 0) Then dgvList.Item("IsClosed", dgvList.CurrentRow.Index).Value = False
            Case "LK" : If _Entry.Update(3, 1) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = True
            Case "UL" : If _Entry.Update(3, 0) Then dgvList.Item("IsLocked", dgvList.CurrentRow.Index).Value = False
            Case "AT"
                tabList.SelectedTabIndex = 1
                With New ALL.JS_frmFileEmbedList
                    .MenuID = MenuID : .MenuAllow = MenuAllow
                    .EntryID = lblMRowID.Text : .EntryName = txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                tabList.SelectedTabIndex = 1
                With New ALL.UT_frmMessage
                    .MenuID = MenuID : .MenuAllow = MenuAllow : .MenuName = Me.Text
                    .EntryID = lblMRowID.Text : .DocID = txtDocumentID.Text
                    .Subject = txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        LockEntry()
    End Sub

    ''' <summary>
    ''' Reloads the entry's state for the current MRowID with the current action status and rights.
    ''' It then copies iApp and iStatus into the combos and enables delete and edit from CanDel and
    ''' CanEdit.
    ''' </summary>
    Private Sub LockEntry()
        With _Entry
            .ActionStatus = Status
            .MenuAllow = MenuAllow
            .EntryLoad(lblMRowID.Text)
            cmbiApp.SelectedValue = .iApp
            cmbiStatus.SelectedValue = .iStatus
            JS_ActionBar1.DelEnable = .CanDel
            JS_ActionBar1.EditEnable = .CanEdit
        End With
    End Sub
#End Region

#Region "List"
    ''' <summary>
    ''' The list's own filter and the advanced-find filter are passed together to Find. The dialog
    ''' is disposed whether or not it returned OK.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        With New ALL.JS_frmAdvFind
            .SearchID = MenuID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Find(dgvList.SQLWhere, .SQLWhere)
            .Dispose()
        End With
    End Sub

    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub

    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        tabList.SelectedTabIndex = 1
    End Sub

    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        ListMenu(Me, dgvList, e, TransID, lblMRowID.Text, cldDocumentDate.Value)
    End Sub

    Private Sub dgvList_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvList.RowPostPaint
        If _PM.IsColorPM Then DueColor(dgvList, e.RowIndex)
    End Sub

    ''' <summary>
    ''' The ID label is cleared first. If FindList returns Nothing, the old list stays bound but no
    ''' row ID is shown.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        lblMRowID.Text = ""
        Dim _dt As DataTable = FindList("PM_spProductionMaterial_Find", RowID, _Where1, _Where2)
        If _dt Is Nothing Then Exit Sub
        _dtList = _dt
        bds.DataSource = _dtList
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
    End Sub

    ''' <summary>
    ''' Loads the three line tables for one MRowID and then sets the Factor lock of each row. Both
    ''' change flags are cleared because freshly loaded lines match what was saved. The stamp read
    ''' here is what BefSave compares when Status is 3.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtF = JS_fReturnDataTable("PM_spProductionMaterialF_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvF.DataSource = _dtF
        _dtP = JS_fReturnDataTable("PM_spProductionMaterialP_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvP.DataSource = _dtP
        _dtM = JS_fReturnDataTable("PM_spProductionMaterialM_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvM.DataSource = _dtM
        JS_GridBarM.Data = _dtM
        For i As Integer = 0 To dgvF.RowCount - 1 : LockCellF(i) : Next
        For i As Integer = 0 To dgvP.RowCount - 1 : LockCellP(i) : Next
        For i As Integer = 0 To dgvM.RowCount - 1 : LockCellM(i) : Next
        _IsFChange = False : _IsPChange = False
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub
#End Region

#Region "Lines"
    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        Return IsSameUM(dgvF, _Row)
    End Function

    Private Function IsSameUMP(ByVal _Row As Integer) As Boolean
        Return IsSameUM(dgvP, _Row)
    End Function

    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        Return IsSameUM(dgvM, _Row)
    End Function

    Private Sub LockCellF(ByVal _Row As Integer)
        ' Factor is editable only when IsFixedFactor is False and IsSameUM returns False for the
        ' row.
        dgvF.Item("Factor", _Row).ReadOnly = CBool(dgvF.Item("IsFixedFactor", _Row).Value) OrElse IsSameUMF(_Row)
    End Sub

    Private Sub LockCellP(ByVal _Row As Integer)
        dgvP.Item("Factor", _Row).ReadOnly = CBool(dgvP.Item("IsFixedFactor", _Row).Value) OrElse IsSameUMP(_Row)
    End Sub

    Private Sub LockCellM(ByVal _Row As Integer)
        dgvM.Item("Factor", _Row).ReadOnly = CBool(dgvM.Item("IsFixedFactor", _Row).Value) OrElse IsSameUMM(_Row)
    End Sub

    Private Sub QtyCalcF(ByVal _ColName As String, ByVal _iRow As Integer)
        QtyCalc(dgvF, "FItemID", _ColName, _iRow)
    End Sub

    ''' <summary>
    ''' The asked (RQ), in-stock (BA) and reserved (RS) quantity pairs of a product to make; what is left to
    ''' make is the asked quantity less the reserved one.
    ''' </summary>
    Private Sub QtyCalcP(ByVal _ColName As String, ByVal _iRow As Integer)
        ' A Factor change reworks all three pairs. An edit of InvQty or VolQty reworks only the
        ' plain pair and exits, without recomputing from RQ less RS. Any other column is split
        ' after its six-letter prefix, so "InvQtyRS" gives "RS" and "VolQtyBA" gives "BA" on the
        ' volume side.
        If _ColName.Equals("Factor") Then
            For Each _Sfx As String In New String() {"RQ", "BA", "RS"}
                QtyPair(dgvP, _Sfx, False, _iRow)
            Next
        ElseIf _ColName.Equals("InvQty") OrElse _ColName.Equals("VolQty") Then
            QtyPair(dgvP, "", _ColName.StartsWith("Vol"), _iRow)
            Exit Sub
        Else
            QtyPair(dgvP, _ColName.Substring(6), _ColName.StartsWith("Vol"), _iRow)
        End If
        With dgvP
            ' For example, InvQtyRQ 100 and InvQtyRS 30 leave InvQty 70. The same subtraction runs
            ' for volume.
            .Item("InvQty", _iRow).Value = .Item("InvQtyRQ", _iRow).Value - .Item("InvQtyRS", _iRow).Value
            .Item("VolQty", _iRow).Value = .Item("VolQtyRQ", _iRow).Value - .Item("VolQtyRS", _iRow).Value
        End With
    End Sub

    Private Sub btnIVB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVB.Click
        ' The products-to-make page (1) is queried with type "F", like the asked page. The
        ' materials page (2) uses "M".
        Select Case tabDetail.SelectedTabIndex
            Case 1 : ItemBalance(dgvP, "F", RowID)
            Case 2 : ItemBalance(dgvM, "M", RowID)
            Case Else : ItemBalance(dgvF, "F", RowID)
        End Select
    End Sub
#End Region

#Region "Checks"
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' Or rather than OrElse evaluates all three checks, so each missing field can get its own
        ' error mark before the header tab is shown.
        If JS_fErrorPro(txtMemoVN, Status) Or JS_fErrorPro(cmbProfileID, Status) Or JS_fErrorPro(cmbBranchID, Status) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            SuperTabControl2.SelectedTabIndex = 0
            Return False
        End If
        ' ControlRequire is reached only after the header fields and the date pass.
        Return ControlRequire()
    End Function

    ''' <summary>
    ''' Empty-item rows are dropped and all three tables are accepted before counting, so the count
    ''' sees only real items. The change flags force the user to recalculate products to make, then
    ''' materials, in that order. An edit is refused if IsStampChanged reports the document changed
    ''' since it was loaded.
    ''' </summary>
    Private Function BefSave() As Boolean
        If Not BefDetail() Then Return False
        JS_sDelNone(_dtF, "FItemID")
        _dtF.AcceptChanges() : _dtP.AcceptChanges() : _dtM.AcceptChanges()
        If dgvF.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 0 : Return False
        End If
        If _IsFChange Then
            JS_sErrShow("Dữ liệu phần sản phẩm yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng sản phẩm cần sản xuất và lượng NVL cần sử dụng.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 1 : Return False
        End If
        If _IsPChange Then
            JS_sErrShow("Dữ liệu phần sản phẩm cần sản xuất đã thay đổi. Bạn cần tính toán lại lượng NVL cần sử dụng.", "Thông báo lỗi ...")
            tabDetail.SelectedTabIndex = 2 : Return False
        End If
        If Not BomCheck() Then tabDetail.SelectedTabIndex = 0 : Return False
        If Status = 3 AndAlso IsStampChanged(_Stamp, lblMRowID.Text, lblStampID.Text) Then Return False
        Return True
    End Function
#End Region

#Region "Action bar"
    ''' <summary>
    ''' Status is set to 2 before the new ID is written, so lblMRowID_TextChanged exits early; the
    ''' empty lines are loaded explicitly at the end. iApp starts at 1 when _Trans.IsApp is True,
    ''' else 2, and the profile is preselected only when exactly one exists.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblSOID.Text = ""
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        cmbiStatus.SelectedValue = 0
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        cmbProfileID.SelectedIndex = -1
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The number is read before deleting, because afterwards the bound text box shows another
        ' row. The audit entry is written only when the delete succeeded.
        Dim _DocumentID As String = txtDocumentID.Text
        If Not DeleteEntry("PM_spProductionMaterial_Del", lblMRowID.Text, bds, _dtList) Then Exit Sub
        JS_sAuditLog(MenuID, "Delete", _DocumentID, 0D)
        LockEdit()
    End Sub

    ''' <summary>
    ''' LockEntry refreshes CanEdit first, so a locked or closed entry never reaches Status 3.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        tabList.SelectedTabIndex = 1
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        ' In single-line If syntax, both statements after Else belong to it: when the date is
        ' locked, the date box is disabled and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then cldDocumentDate.Focus() Else cldDocumentDate.Enabled = False : cmbBranchID.Focus()
    End Sub

    ''' <summary>
    ''' A fresh RowID is the session that stages the F, P and M lines. The order matters: F is
    ''' staged before the over-SO check reads it, and numbering runs before the duplicate check and
    ''' the header save that picks up the session.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveF(RowID) Then Exit Sub
        If IsOverSO(RowID) Then Exit Sub
        If Not SaveP(RowID) Then Exit Sub
        If Not SaveM(RowID) Then Exit Sub
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then
            AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.")
            txtDocumentID.Focus()
            Exit Sub
        End If
        ' Status is captured before Save so the audit entry records Add or Edit as the action was
        ' when it started.
        Dim _Status As Byte = Status
        If Not Save() Then Exit Sub
        LoadDetail(lblMRowID.Text) : LockEdit()
        JS_sAuditLog(MenuID, IIf(_Status = 2, "Add", "Edit"), txtDocumentID.Text, 0D)
        If _Trans.IsMsg Then ButtonStatus("MSG")
    End Sub

    Private Function Save() As Boolean
        Dim cmd As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            cnn.Open()
            tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PM_spProductionMaterial_Save"
                .Parameters.AddWithValue("@MRowID", lblMRowID.Text)
                .Parameters.AddWithValue("@DocumentID", txtDocumentID.Text)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.AddWithValue("@ObjectID", cmbObjectID.Text)
                .Parameters.AddWithValue("@ExecutorID", cmbExecutorID.Text)
                .Parameters.AddWithValue("@ProfileID", cmbProfileID.Text)
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@iApp", cmbiApp.ColValue(0))
                .Parameters.AddWithValue("@iStatus", cmbiStatus.ColValue(0))
                .Parameters.AddWithValue("@AutomaticText", JS_fIsNull(txtDocumentID.Tag, ""))
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                ' @iSave receives the form status, 2 when adding and 3 when editing.
                .Parameters.AddWithValue("@iSave", Status)
                .Parameters.AddWithValue("@SessionID", RowID)
                .ExecuteNonQuery()
            End With
            tran.Commit()
            bds.EndEdit()
            Return True
        Catch ex As Exception
            ' A failing rollback is ignored so the original error message is the one shown. False
            ' stops SaveClick before reloading or auditing.
            Try : tran.Rollback() : Catch ex2 As Exception : End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Return False
        Finally
            ' The connection and command are released whether the save succeeded or not.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' CommitEdit pushes a cell still being typed into _dtF before staging. Only the listed columns
    ''' are sent under the session.
    ''' </summary>
    Private Function SaveF(ByVal _SessionID As String) As Boolean
        dgvF.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtF, "PM_spProductionMaterialFTmp_Save", New String() {"SOMRowID", "SODRowID", "FItemID", "FColorID", "FItemSize", _
            "Date1", "Date2", "Factor", "InvQty", "VolQty", "Remarks"}, _SessionID)
    End Function

    ''' <summary>
    ''' The products-to-make lines keep their RQ, BA and RS quantities as well as the net
    ''' quantities.
    ''' </summary>
    Private Function SaveP(ByVal _SessionID As String) As Boolean
        dgvP.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtP, "PM_spProductionMaterialPTmp_Save", New String() {"FItemID", "FColorID", "FItemSize", "Date1", "Date2", "Factor", _
            "InvQtyRQ", "InvQtyBA", "InvQtyRS", "InvQty", "VolQty"}, _SessionID)
    End Function

    ''' <summary>
    ''' The material lines carry InvQtyDM and InvQtyBA in place of the RQ and RS pair used for
    ''' products.
    ''' </summary>
    Private Function SaveM(ByVal _SessionID As String) As Boolean
        dgvM.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Return SaveTmp(_dtM, "PM_spProductionMaterialMTmp_Save", New String() {"MItemID", "MColorID", "MItemSize", "Date1", "Date2", "Factor", _
            "InvQtyDM", "InvQtyBA", "InvQty", "VolQty"}, _SessionID)
    End Function

    ''' <summary>
    ''' RejectChanges drops the blank row of an unsaved Add or the header edits, and the lines are
    ''' reloaded from the server.
    ''' </summary>
    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        _dtList.RejectChanges() : LockEdit() : LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' The setup and the transaction are reloaded on every status change, so numbering and approval
    ''' settings are current. The list is disabled and the calculation buttons enabled according to
    ''' CloseButton.
    ''' </summary>
    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        _AP = New JS_APSetup
        _Trans = New JS_Trans(TransID)
        _Entry.ActionStatus = Status
        If Status > 1 Then tabList.SelectedTabIndex = 1
        dgvList.Enabled = CloseButton
        dgvF.AllowUserToAddRows = False
        For Each _Button As DevComponents.DotNetBar.ButtonItem In New DevComponents.DotNetBar.ButtonItem() _
                {btnCalcF, btnCalcM, btnSO, btnSOID, mnuDelZero}
            _Button.Enabled = Not CloseButton
        Next
        ' btnID is enabled in view mode only with CanEdit, always when adding, and never when
        ' editing.
        btnID.Enabled = IIf(Status = 1, CanEdit, IIf(Status = 2, True, False))
        JS_GridBarM.Enabled = Status > 1
        ' The document number is locked when numbering is automatic or an existing entry is being
        ' edited.
        If _Trans.IsAuto OrElse Status = 3 Then txtDocumentID.Enabled = False
    End Sub

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        PrintEntry(Me, lblMRowID.Text)
    End Sub

    Private Sub btnID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnID.Click
        ' In view mode this renumbers the saved document; while adding it assigns a new automatic
        ' number.
        If Status = 1 Then ChangeID(Me, lblMRowID.Text, txtDocumentID) Else AutoID()
    End Sub

    ''' <summary>
    ''' The number is built from the branch, the object and the document date, so those fields
    ''' should be set before it is requested.
    ''' </summary>
    Private Function AutoID() As Boolean
        Return PM_Entry.AutoID(Me, _Trans, txtDocumentID, cmbBranchID.Text, cmbObjectID.Text, cldDocumentDate.Value)
    End Function
#End Region

End Class
