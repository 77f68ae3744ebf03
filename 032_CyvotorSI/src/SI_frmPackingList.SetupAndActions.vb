' Runs a master-detail form for packing list records. A searchable list grid and the master
' controls share _List.BindSource, so they all follow the same current row. A separate detail grid
' is loaded for the master's MRowID. The action bar's status drives the mode: 0 means no rows, 1
' means browsing, 2 means adding and 3 means editing. Tab changes and MRowID changes reload the
' detail only while Status is 1 or less. Saving copies the controls into _List, gives _Detail the
' same new SessionID, validates, and then saves the detail before the master.
Imports Cyvotor.Libs
Partial Public Class SI_frmPackingList
    Inherits Cyvotor.Libs.JS_Form

    Private Sub GridList()
        dgvList.Dock = DockStyle.Fill
        Dim _Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True

            .CreatePanel()
            ' The filter is built by concatenation, with the current period ID of _AP wrapped in
            ' quotes as a string literal.
            .SQLNoRow = "(S.PeriodID='" & _AP.PeriodID & "')"
        End With
    End Sub
    Private Sub GridDetail()
        dgvDetail.Dock = DockStyle.Fill
        ' The "D" suffix gives the detail grid its own column layout, separate from the list
        ' grid's layout under MenuID.
        Dim _Col As New JS_GridCol(MenuID & "D", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = False
            ' Unlike the list grid, the detail grid allows cell edits.
            .ReadOnly = False
            .CreatePanel()
        End With
    End Sub

    Private Sub Combo()
        JS_sAPBranchList(cmbBranchID, "", False, True)
        JS_sObjectList(cmbObjectID, 2, 0)
    End Sub
    Private Sub Bind()
#Region "Master"
        ' The bindings use the shared BindingSource, so changing its Position updates every
        ' control, including the lblMRowID label that drives detail loading.
        lblMRowID.DataBindings.Add("Text", _List.BindSource, "MRowID", True)
        cmbBranchID.DataBindings.Add("Text", _List.BindSource, "BranchID", True)
        cmbObjectID.DataBindings.Add("Text", _List.BindSource, "ObjectID", True)
        txtPackingNo.DataBindings.Add("Text", _List.BindSource, "PackingNo", True)
        txtInvoiceNo.DataBindings.Add("Text", _List.BindSource, "InvoiceNo", True)
        cldPackingDate.DataBindings.Add("Value", _List.BindSource, "PackingDate", True)
        cldInvoiceDate.DataBindings.Add("Value", _List.BindSource, "InvoiceDate", True)
        cldShipmentDate.DataBindings.Add("Value", _List.BindSource, "ShipmentDate", True)
        txtMemoVN.DataBindings.Add("Text", _List.BindSource, "MemoVN", True)
        txtMemoEG.DataBindings.Add("Text", _List.BindSource, "MemoEG", True)
        txtOrderNo.DataBindings.Add("Text", _List.BindSource, "OrderNo", True)
        txtPayment.DataBindings.Add("Text", _List.BindSource, "Payment", True)
        txtConsignee.DataBindings.Add("Text", _List.BindSource, "Consignee", True)
        txtLCNo.DataBindings.Add("Text", _List.BindSource, "LCNo", True)
        txtBLNo.DataBindings.Add("Text", _List.BindSource, "BLNo", True)
        txtContNo.DataBindings.Add("Text", _List.BindSource, "ContNo", True)
        txtSealNo.DataBindings.Add("Text", _List.BindSource, "SealNo", True)
        txtVessel.DataBindings.Add("Text", _List.BindSource, "Vessel", True)
        txtPort1.DataBindings.Add("Text", _List.BindSource, "Port1", True)
        txtPort2.DataBindings.Add("Text", _List.BindSource, "Port2", True)
#End Region
    End Sub
    Private Sub LockEdit()
        ' The edit state depends only on whether any row is visible in the bound list.
        If _List.BindSource.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
    Private Sub Find()
        ' RowID is copied into SessionID before the load, and the grid's current search condition
        ' is passed as the filter.
        _List.SessionID = RowID
        _List.DataLoad(dgvList.SQLWhere)
        _List.BindSource.DataSource = _List.DataList
        JS_ActionBar1.BindingBar = _List.BindSource
        dgvList.DataSource = _List.BindSource
        LockEdit()
    End Sub
    Private Sub DetailLoad()
        ' The detail key is read from the label, so the label must already show the current master
        ' row's MRowID.
        _Detail.MRowID = lblMRowID.Text
        _Detail.DataLoad()
        dgvDetail.DataSource = _Detail.DataList
    End Sub
    Private Sub Me_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' On first activation, the code briefly selects list tab 1 so the master and detail strips
        ' on that page get their first tab set. It then returns to tab 0, and _ControlCreated
        ' stops this from repeating.
        If Not _ControlCreated Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
            sptDetail.SelectedTabIndex = 0
            sptList.SelectedTabIndex = 0
            _ControlCreated = True
        End If
    End Sub
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        GridList()
        GridDetail()
        Combo()
        ' The search runs after both grids and combos are configured. Binding happens last.
        dgvList.Find()
        Bind()
    End Sub
    Private Function BefSave() As Boolean
        With _List
            ' Each save attempt gets a fresh SessionID, which is shared with _Detail below.
            .SessionID = JS_NewID()
            .MRowID = lblMRowID.Text
            .PackingNo = txtPackingNo.Text
            .InvoiceNo = txtInvoiceNo.Text
            .PackingDate = cldPackingDate.Value
            .InvoiceDate = cldInvoiceDate.Value
            .ShipmentDate = cldShipmentDate.Value
            ' PeriodID comes from the packing date only, not the invoice or shipment date.
            .PeriodID = JS_fPeriodID(cldPackingDate.Value)
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .MemoVN = txtMemoVN.Text
            .MemoEG = txtMemoEG.Text
            .OrderNo = txtOrderNo.Text
            .Payment = txtPayment.Text
            .Consignee = txtConsignee.Text
            .LCNo = txtLCNo.Text
            .BLNo = txtBLNo.Text
            .ContNo = txtContNo.Text
            .SealNo = txtSealNo.Text
            .Vessel = txtVessel.Text
            .Port1 = txtPort1.Text
            .Port2 = txtPort2.Text
            .iApp = 2
        End With
        With _Detail
            .SessionID = _List.SessionID
            .MRowID = _List.MRowID
        End With

        ' Or does not short-circuit, so both combos are checked even when the first one fails.
        If JS_fErrorPro(cmbBranchID, Status, "") Or JS_fErrorPro(cmbObjectID, Status, "") Then Return False
        ' PlanCheck runs only after both required-field checks pass.
        If Not PlanCheck() Then Return False
        Return True
    End Function

    Private Sub dgvList_FindClick(Sender As Object, e As EventArgs) Handles dgvList.FindClick
        Find()
    End Sub
    Private Sub dgvList_DataSourceChanged(Sender As Object, e As EventArgs) Handles dgvList.DataSourceChanged
        LockEdit()
    End Sub
    Private Sub dgvList_DoubleClick(sender As Object, e As EventArgs) Handles dgvList.DoubleClick
        sptList.SelectedTabIndex = 1
    End Sub

    Private Sub sptList_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' While adding or editing (Status above 1), leaving for list tab 0 is undone. For example,
        ' at Status 2 a click on tab 0 gives iPosition 1 and forces tab 1 again. The nonzero
        ' Integer is treated as True.
        Dim iPosition As Integer = If(Status > 1 And sptList.SelectedTabIndex = 0, 1, 0)
        If iPosition Then sptList.SelectedTabIndex = 1
        If sptList.SelectedTabIndex = 1 Then
            ' While adding or editing, the detail is not reloaded, so unsaved detail edits stay in
            ' the grid.
            If Status > 1 Then Exit Sub
            sptMaster.SelectedTabIndex = 0
            DetailLoad()
        End If
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue("ObjectName")
    End Sub
    Private Sub lblMRowID_TextChanged(sender As Object, e As EventArgs) Handles lblMRowID.TextChanged
        ' The ID is always copied into _List. The detail reloads only when not editing and the
        ' master tab is showing.
        _List.MRowID = lblMRowID.Text
        If Status > 1 Then

        ElseIf sptList.SelectedTabIndex = 0 Then
        Else
            DetailLoad()
        End If
    End Sub

    Private Sub JS_ActionBar1_AddClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.AddClick
        _List.DataList.Rows.Add()
        ' The new row is appended to the table, and its index in the bound view is looked up. This
        ' is needed because Position uses view order, not table order.
        _List.BindSource.Position = Libs.JS_fViewIndex(_List.BindSource, _List.DataList.Rows(_List.DataList.Rows.Count - 1))
        ' Status is set before the defaults are filled in. Because of that, the MRowID change
        ' below only updates _List.MRowID and does not reload the detail.
        JS_ActionBar1.Status = 2

        lblMRowID.Text = JS_NewID()
        cmbBranchID.Text = JS_BranchID
        cldPackingDate.Value = Today
        cldInvoiceDate.Value = Today
        cldShipmentDate.Value = Today
        txtPort1.Text = "HO CHI MINH"
        txtPackingNo.Focus()

        ' The detail is loaded for the freshly generated MRowID.
        DetailLoad()
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The position is captured before the delete so the cursor can be repositioned afterward.
        Dim iPosition As Integer = _List.BindSource.Position
        _List.MRowID = lblMRowID.Text
        If _List.DataDel() Then
            JS_sAuditLog(MenuID, "Delete", txtPackingNo.Text, 0D)
            _List.BindSource.RemoveAt(iPosition)
            LockEdit()
            ' Three rows with index 2 deleted leaves a count of 2, so the cursor moves to 1.
            ' Deleting index 0 leaves Position untouched. Deleting the only row sets Position to
            ' -1.
            If iPosition = _List.BindSource.Count Then
                _List.BindSource.Position = iPosition - 1
            ElseIf iPosition > 0 Then
                _List.BindSource.Position = iPosition
            End If
        End If
    End Sub
    Private Sub JS_ActionBar1_EditClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.EditClick
        JS_ActionBar1.Status = 3
        txtMemoVN.Focus()
    End Sub
    Private Sub JS_ActionBar1_PrintClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.PrintClick
        With _List
            .MenuAllow = MenuAllow
            .MRowID = lblMRowID.Text
            .DataPrint()
        End With
    End Sub

    Private Sub JS_ActionBarList_SaveClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.SaveClick
        If Not BefSave() Then Exit Sub
        ' The detail is saved first. If it fails, the master is not saved.
        If Not _Detail.DataSave() Then Exit Sub
        With _List
            If .DataSave Then
                _List.BindSource.EndEdit()
                ' Status is read before LockEdit resets it, so 2 logs "Add" and 3 logs "Edit".
                JS_sAuditLog(MenuID, IIf(Status = 2, "Add", "Edit"), txtPackingNo.Text, 0D)
                LockEdit()
                DetailLoad()
            End If
        End With
    End Sub
    Private Sub JS_ActionBar1_StatusChanged(Sender As Object, e As EventArgs) Handles JS_ActionBar1.StatusChanged
        If Status > 1 Then
            sptList.SelectedTabIndex = 1
            sptMaster.SelectedTabIndex = 0
        End If
        ' The list grid and the two ID buttons are enabled in opposite states, based on
        ' CloseButton.
        dgvList.Enabled = CloseButton
        btnSOID.Enabled = Not CloseButton
        btnSIID.Enabled = Not CloseButton
        ' The object can still be chosen while adding, but it stays fixed while editing.
        If Status = 3 Then cmbObjectID.Enabled = False
    End Sub
    Private Sub JS_ActionBarList_UndoClick(Sender As Object, e As EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards changes by reloading the list and then the detail.
        Find()
        DetailLoad()
    End Sub

End Class
