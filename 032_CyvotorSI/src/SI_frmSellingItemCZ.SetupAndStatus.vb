' Sets up the SI_frmSellingItemCZ selling document form and keeps its header state in step with
' the current record. On load it creates the transaction, entry and stamp helpers for TransID
' "SI", fills the lookup combos, builds the grids and binds the header controls to bds. lblMRowID
' is the hub: when the current record changes, its bound text changes, which re-evaluates edit and
' delete rights through LockEntry and reloads details if the detail tab is showing. Status-button
' codes send approval, close, lock, attachment and message actions through _Entry and then refresh
' those rights.
Imports Cyvotor.Libs
Partial Public Class SI_frmSellingItemCZ
    Inherits JS_Form

#Region "Binding"
    ''' <summary>
    ''' Binds each header control to a column of bds with formatting enabled, so moving bds to
    ''' another row repaints every field. lblMRowID's binding is what later fires
    ''' lblMRowID_TextChanged.
    ''' </summary>
    Private Sub Bind()
        Me.lblStampID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "StampID", True))
        Me.lblSOID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "SOID", True))
        Me.lblMRowID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "MRowID", True))
        Me.txtDocumentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DocumentID", True))
        Me.cldDocumentDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "DocumentDate", True))
        Me.cldDebtDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "DebtDate", True))
        Me.txtMemoVN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "MemoVN", True))
        Me.txtMemoEG.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "MemoEG", True))
        Me.cmbProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ProfileID", True))
        Me.cmbBranchID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "BranchID", True))
        Me.cmbCusObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ObjectID", True))
        Me.cmbInvObjectID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvObjectID", True))
        Me.cmbSalesmanID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "SalesmanID", True))
        Me.cmbPaymentID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "PaymentID", True))
        Me.cmbContractID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ContractID", True))
        Me.nudiData.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "iData", True))
        Me.nudiApp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "iApp", True))
        Me.nudiStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "iStatus", True))
        Me.cmbOrglID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "OrglID", True))
        Me.nudOrglRate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "OrglRate", True))
        Me.cmbDebtAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DebtAcctID", True))
        Me.cmbVATAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "VATAcctID", True))
        Me.cmbVATCostAcctID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "VATCostAcctID", True))
        Me.cmbJobID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "JobID", True))
        Me.cmbACode1ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode1ID", True))
        Me.cmbACode2ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode2ID", True))
        Me.cmbACode3ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode3ID", True))
        Me.cmbACode4ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode4ID", True))
        Me.cmbACode5ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "ACode5ID", True))
        Me.txtInvForm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvForm", True))
        Me.txtInvCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvCode", True))
        Me.txtInvSeri.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvSeri", True))
        Me.txtInvNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvNo", True))
        Me.nudInvValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "InvValue", True))
        Me.cldInvDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bds, "InvDate", True))
        Me.txtInvName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvName", True))
        Me.txtInvAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvAddress", True))
        Me.txtTaxCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "TaxCode", True))
        Me.txtInvBuyer.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvBuyer", True))
        Me.txtInvRemarks.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvRemarks", True))
        Me.txtInvMode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "InvMode", True))
        Me.cmbTransporterID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "TransporterID", True))
        Me.cmbDevNationID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevNationID", True))
        Me.txtDevAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevAddress", True))
        Me.txtDevName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevName", True))
        Me.txtDevPayment.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevPayment", True))
        Me.txtDevReceiver.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevReceiver", True))
        Me.txtDevShipper.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevShipper", True))
        Me.txtDevDriver.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevDriver", True))
        Me.txtDevTruck.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "DevTruck", True))
        Me.txtCusNumber.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "CusNumber", True))
        Me.cldCusDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "CusDate", True))
        Me.txtCusContract.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "CusContract", True))
        Me.txtCusItem.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "CusItem", True))
        Me.txtCusTruck.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bds, "CusTruck", True))
        Me.chkIsFixedCost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsFixedCost", True))
        Me.chkIsHadSV.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsHadSV", True))
        Me.chkIsLocked.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsLocked", True))
        Me.chkIsNoneVAT.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsNoneVAT", True))
        Me.chkIsVATCost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bds, "IsVATCost", True))
    End Sub
#End Region

    ''' <summary>
    ''' Sets the action bar to status 1 when bds holds at least one row and to 0 when it is empty.
    ''' </summary>
    Private Sub LockEdit()
        If bds.Count > 0 Then
            Me.JS_ActionBar1.Status = 1
        Else
            Me.JS_ActionBar1.Status = 0
        End If
    End Sub

#Region "Form Events"
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On the first activation only, each tab of the three strips is selected once and each
        ' strip ends back on its first tab. The _ControlCreated flag stops this sequence from
        ' running again.
        If Me._ControlCreated = False Then
            Me.sptList.SelectedTabIndex = 1
            Me.sptDocument.SelectedTabIndex = 3
            Me.sptDocument.SelectedTabIndex = 2
            Me.sptDocument.SelectedTabIndex = 1
            Me.sptDocument.SelectedTabIndex = 0
            Me.sptDetail.SelectedTabIndex = 2
            Me.sptDetail.SelectedTabIndex = 1
            Me.sptDetail.SelectedTabIndex = 0
            Me.sptList.SelectedTabIndex = 0
            Me._ControlCreated = True
        End If
        ' Runs on every activation, so a drill-down request can be picked up even when the form is
        ' already open.
        Me.OpenMRowID()
    End Sub

    Private Sub OpenMRowID()
        ' A drill-down is ignored while Status is above 1.
        If Me.Status > 1 Then Exit Sub
        If Me.MenuRun Is Nothing Then Exit Sub
        If Me.MenuRun.IsThrilldown = False Then Exit Sub
        ' The flag is cleared before the search, so each drill-down request runs once.
        Me.MenuRun.IsThrilldown = False
        Me.dgvList.FindClear()
        ' Any exception filter already set on the grid is kept and ANDed with the row filter.
        ' Single quotes in RowID are doubled, so a RowID of O'X becomes G.MRowID='O''X'.
        Dim strSQL As String = Me.dgvList.SQLException
        If strSQL.Equals("") Then
            strSQL = " WHERE (G.MRowID='" & Replace(Me.MenuRun.RowID, "'", "''") & "')"
        Else
            strSQL = " WHERE " & strSQL & " AND (G.MRowID='" & Replace(Me.MenuRun.RowID, "'", "''") & "')"
        End If
        Me.Find(strSQL, "")
        ' After the search the detail tab is selected, which makes sptList_SelectedTabChanged load
        ' that record's details.
        Me.sptList.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' The helper objects are created before anything else because ButtonStatus and LockEntry read
    ''' _Entry and MultiApproval reads _Trans.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.TransID = "SI"
        Me._Trans = New JS_Trans(Me.TransID)
        Me._Entry = New JS_Entry(Me.TransID)
        Me._Stamp = New JS_Stamp(Me.TransID)
        '-----------------------------------------------------------------------
        ComboAP.JS_sAPProfileList(Me.cmbProfileID, Me.TransID)
        ComboAP.JS_sAPBranchList(Me.cmbBranchID, "", True, True)
        ComboCF.JS_sCFForgList(Me.cmbOrglID, "")
        '----------------
        DataLoad.JS_sObjectList(Me.cmbCusObjectID, 2, 1)                                'Lấy khách hàng
        DataLoad.JS_sObjectList(Me.cmbInvObjectID, 2, 1)                                'Lấy khách hàng
        DataLoad.JS_sObjectList(Me.cmbSalesmanID, 0, 3)                                 'Lấy nhân viên
        '----------------
        ComboCF.JS_sCFPaymentList(Me.cmbPaymentID, "", True)
        ComboCF.JS_sCFNationList(Me.cmbDevNationID, "", True)                           'Lấy điểm đến
        ComboCF.JS_sCFTransporterList(Me.cmbTransporterID)                              'Lấy dvvc
        '----------------
        ComboCF.JS_sCFAccountList(Me.cmbDebtAcctID, "(IsDebt=1)", True, True)           'Lấu mã
        ComboCF.JS_sCFAccountList(Me.cmbVATAcctID, "(IsVAT=1)", True, True)
        ComboCF.JS_sCFAccountList(Me.cmbVATCostAcctID, "(AccountID LIKE '6%')", True, True)
        ComboCF.JS_sCFJobList(Me.cmbJobID, "", True, True)
        ComboCF.JS_sCFCostList(Me.cmbCostID, "", True, True)
        ComboCF.JS_sCFACode1List(Me.cmbACode1ID, "", True, True)
        ComboCF.JS_sCFACode2List(Me.cmbACode2ID, "", True, True)
        ComboCF.JS_sCFACode3List(Me.cmbACode3ID, "", True, True)
        ComboCF.JS_sCFACode4List(Me.cmbACode4ID, "", True, True)
        ComboCF.JS_sCFACode5List(Me.cmbACode5ID, "", True, True)
        '-----------------------------------------------------------------------
        Me.Grid()
        Me.GridItem()
        Me.GridAcct()
        Me.dgvList.Find()
        '-----------------------------------------------------------------------
        Me.Bind()
        Me.ButtonStatus()
        ' Adds two print sub-items to the action bar, with Ctrl+G and Ctrl+H as their shortcuts.
        Me.JS_ActionBar1.SubMenuAdd("Print", "Phiếu hạch toán", "GJ", DevComponents.DotNetBar.eShortcut.CtrlG)
        Me.JS_ActionBar1.SubMenuAdd("Print", "Hóa đơn GTGT", "Inv", DevComponents.DotNetBar.eShortcut.CtrlH)
        Me.nudiData.Minimum = 0
        '-----------------------------------------------------------------------
        Me.nudInvValue.Minimum = 0
        Me.nudInvValue.DecimalPlaces = 0
        Me.nudInvValue.ThousandsSeparator = False
        '-----------------------------------------------------------------------
        Me.nudOrglRate.Minimum = 0
        ' The exchange-rate box uses the decimal places from _AP.DecRate. iData stays locked
        ' unless the book is not dual.
        Me.nudOrglRate.DecimalPlaces = Me._AP.DecRate
        If Me._AP.IsDualBook = False Then nudiData.LockedEdit = False
    End Sub

    ''' <summary>
    ''' Ctrl plus 1 to 9 (top row or numpad) selects a tab. Keys 1–2 go to sptList, 3–6 go to
    ''' sptDocument and 7–9 go to sptDetail.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True Then
            Select Case e.KeyCode
                Case Keys.D1, Keys.NumPad1
                    ' The list tab cannot be reached while Status is above 1, matching the guard
                    ' in sptList_SelectedTabChanged.
                    If Me.Status > 1 Then Exit Sub
                    Me.sptList.SelectedTabIndex = 0
                Case Keys.D2, Keys.NumPad2
                    Me.sptList.SelectedTabIndex = 1
                Case Keys.D3, Keys.NumPad3
                    Me.sptDocument.SelectedTabIndex = 0
                Case Keys.D4, Keys.NumPad4
                    Me.sptDocument.SelectedTabIndex = 1
                Case Keys.D5, Keys.NumPad5
                    Me.sptDocument.SelectedTabIndex = 2
                Case Keys.D6, Keys.NumPad6
                    Me.sptDocument.SelectedTabIndex = 3
                Case Keys.D7, Keys.NumPad7
                    Me.sptDetail.SelectedTabIndex = 0
                Case Keys.D8, Keys.NumPad8
                    Me.sptDetail.SelectedTabIndex = 1
                Case Keys.D9, Keys.NumPad9
                    Me.sptDetail.SelectedTabIndex = 2
                Case Keys.B
                    ' Ctrl+B calls the SOID button's click handler directly, but only while that
                    ' button is enabled.
                    If btnSOID.Enabled = False Then Exit Sub
                    Me.btnSOID_Click(btnSOID, New System.EventArgs)
            End Select
        End If
    End Sub

    Private Sub sptList_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sptList.SelectedTabChanged
        ' VB evaluates "= False" before Not, so this condition is simply Status > 1 AndAlso list
        ' tab selected. In that case the selection is forced back to the detail tab.
        If Not (Me.Status > 1 AndAlso sptList.SelectedTabIndex = 0) = False Then Me.sptList.SelectedTabIndex = 1
        If Me.sptList.SelectedTabIndex = 1 Then
            ' Details load only when the detail tab becomes active and Status is not above 1.
            If Me.Status > 1 Then Exit Sub
            Me.LoadDetail(Me.lblMRowID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fires whenever bds moves to another record. Rights are always refreshed, but details reload
    ''' only on the detail tab; on the list tab they wait until the tab changes.
    ''' </summary>
    Private Sub lblMRowID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMRowID.TextChanged
        If Me.Status > 1 Then Exit Sub
        Me.LockEntry()
        If Me.sptList.SelectedTabIndex = 0 Then Exit Sub
        Me.LoadDetail(Me.lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Builds the status button from _Entry and adds it as a tab of sptList. ItemClick and
    ''' ExpandChange both go to one handler, which dispatches on the sender's Tag.
    ''' </summary>
    Private Sub ButtonStatus()
        Me.btnStatus = New JS_StatusButton
        Me.btnStatus.Entry = Me._Entry
        Me.btnStatus.SubItem()
        Me.sptList.Tabs.Add(btnStatus)
        AddHandler Me.btnStatus.ItemClick, AddressOf ButtonStatus_Click
        AddHandler Me.btnStatus.ExpandChange, AddressOf ButtonStatus_Click
    End Sub

    Private Sub ButtonStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ButtonStatus(sender.Tag)
    End Sub

    ''' <summary>
    ''' AP and RL call MultiApproval with 2 and 1. CL/OP and LK/UL call _Entry.Update with 2 and 3
    ''' as the first argument and 1 or 0 as the new value.
    ''' </summary>
    Private Sub ButtonStatus(ByVal _btnID As String)
        Select Case _btnID
            Case "AP"
                Me.MultiApproval(2)
            Case "RL"
                Me.MultiApproval(1)
            Case "CL"
                ' The IsClosed and IsLocked cells of the current list row change only when Update
                ' returns True. This keeps the grid from showing a state that was not saved.
                If Me._Entry.Update(2, 1) = True Then Me.dgvList.Item("IsClosed", Me.dgvList.CurrentRow.Index).Value = True
            Case "OP"
                If Me._Entry.Update(2, 0) = True Then Me.dgvList.Item("IsClosed", Me.dgvList.CurrentRow.Index).Value = False
            Case "LK"
                If Me._Entry.Update(3, 1) = True Then Me.dgvList.Item("IsLocked", Me.dgvList.CurrentRow.Index).Value = True
            Case "UL"
                If Me._Entry.Update(3, 0) = True Then Me.dgvList.Item("IsLocked", Me.dgvList.CurrentRow.Index).Value = False
            Case "AT"
                ' AT opens the attachment list for the current entry as a modal dialog.
                Dim frm As New Cyvotor.ALL.JS_frmFileEmbedList
                With frm
                    .MenuID = Me.MenuID
                    .MenuAllow = Me.MenuAllow
                    .EntryID = Me.lblMRowID.Text
                    .EntryName = Me.txtDocumentID.Text
                    .ShowDialog(Me)
                End With
            Case "MSG"
                ' MSG moves to the detail tab first, then opens the message form with the entry's
                ' ID, document number and Vietnamese memo as the subject.
                Me.sptList.SelectedTabIndex = 1
                Dim frm As New Cyvotor.ALL.UT_frmMessage
                With frm
                    .MenuID = Me.MenuID
                    .MenuAllow = Me.MenuAllow
                    .MenuName = Me.Text
                    .EntryID = Me.lblMRowID.Text
                    .DocID = Me.txtDocumentID.Text
                    .Subject = Me.txtMemoVN.Text
                    .ShowDialog(Me)
                End With
        End Select
        ' Runs after every code, including an unmatched Tag, so rights always reflect the entry's
        ' new state.
        Me.LockEntry()
    End Sub

    ''' <summary>
    ''' When _Trans.iAppS is above 0, approval goes through the approval-log dialog. That dialog
    ''' gets the BaseAmtAftVAT summary of dgvItem as the amount, and its final iAppStatus is copied
    ''' back to nudiApp. Otherwise Update(1, _iApp) writes the value directly, and nudiApp changes
    ''' only on success.
    ''' </summary>
    Private Sub MultiApproval(ByVal _iApp As Byte)
        If Me._Trans.iAppS > 0 Then
            Dim frm As New Cyvotor.ALL.AP_frmApprovedLog
            With frm
                .TransID = Me.TransID
                .MRowID = Me.lblMRowID.Text
                .BranchID = Me.cmbBranchID.Text
                .DocumentID = Me.txtDocumentID.Text
                .iAppStatus = Me.nudiApp.Value
                .Amount = Me.dgvItem.SummaryGet("BaseAmtAftVAT")
                .ShowDialog()
                Me.nudiApp.Value = .iAppStatus
            End With
            frm.Dispose()
        Else
            If Me._Entry.Update(1, _iApp) = True Then Me.nudiApp.Value = _iApp
        End If
    End Sub

    ''' <summary>
    ''' Reloads the entry for the current MRowID using the form's Status and MenuAllow, shows its
    ''' iStatus and iApp, and starts from the entry's own CanDel and CanEdit.
    ''' </summary>
    Private Sub LockEntry()
        With Me._Entry
            .ActionStatus = Me.Status
            .MenuAllow = Me.MenuAllow
            .EntryLoad(Me.lblMRowID.Text)
            Me.nudiStatus.Value = .iStatus
            Me.nudiApp.Value = .iApp
            Me.JS_ActionBar1.DelEnable = .CanDel
            Me.JS_ActionBar1.EditEnable = .CanEdit
        End With
        ' IsHadSV overrides everything and disables both actions. Otherwise, when iStatus is above
        ' 0, delete is off and edit stays on only if both CanEdit and CanRL hold. For example,
        ' iStatus 1 with CanEdit True and CanRL False leaves edit off. LockCell is then called.
        If Me.chkIsHadSV.Checked = True Then
            Me.JS_ActionBar1.DelEnable = False
            Me.JS_ActionBar1.EditEnable = False
        ElseIf Me.nudiStatus.Value > 0 Then
            Me.JS_ActionBar1.DelEnable = False
            ' The first "=" assigns, and the rest is a comparison: EditEnable becomes CanEdit
            ' AndAlso CanRL.
            Me.JS_ActionBar1.EditEnable = Me.CanEdit = True AndAlso Me.CanRL = True
            Me.LockCell()
        End If
    End Sub

    ''' <summary>
    ''' Ticking IsHadSV while Status is not above 1 disables delete and edit. Unticking restores the
    ''' CanDel and CanEdit values from the last EntryLoad.
    ''' </summary>
    Private Sub chkIsHadSV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsHadSV.CheckedChanged
        If Me.Status > 1 Then Exit Sub
        If Me.chkIsHadSV.Checked = True Then
            Me.JS_ActionBar1.DelEnable = False
            Me.JS_ActionBar1.EditEnable = False
        Else
            Me.JS_ActionBar1.DelEnable = Me._Entry.CanDel
            Me.JS_ActionBar1.EditEnable = Me._Entry.CanEdit
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The advanced-find dialog's WHERE text is passed to Find as a second filter, alongside the
    ''' grid's own quick filter.
    ''' </summary>
    Private Sub dgvList_AdvMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.AdvMenuClick
        Dim frm As New Cyvotor.ALL.JS_frmAdvFind
        With frm
            .SearchID = Me.TransID
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.Find(dgvList.SQLWhere, .SQLWhere)
            End If
        End With
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' A quick find passes an empty advanced filter.
    ''' </summary>
    Private Sub dgvList_FindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Me.Find(dgvList.SQLWhere, "")
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        Me.sptList.SelectedTabIndex = 1
    End Sub
    ''' <summary>
    ''' Acts only on a right-click inside a real cell; header clicks have a negative row or column
    ''' index.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If Me.dgvList.CurrentCell Is Nothing Then Exit Sub
        ' "= True" binds before Not, so this exits whenever the click is outside the cell area.
        If Not (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) = True Then Exit Sub
        If Not e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim fdName As String = Me.dgvList.Columns(e.ColumnIndex).Name
        Select Case fdName
            Case "DocumentID", "ObjectID"
                ' This local MenuRun hides the form's MenuRun property used by OpenMRowID. RowID
                ' comes from the bound current record, EntryID from the clicked cell, and both
                ' dates are the document date.
                Dim MenuRun As New Libs.JS_MenuRun
                With MenuRun
                    .RowID = Me.lblMRowID.Text
                    .EntryID = Me.dgvList.Item(fdName, e.RowIndex).Value
                    .Date1 = Me.cldDocumentDate.Value
                    .Date2 = Me.cldDocumentDate.Value
                    .CanPrt = Me.CanPrt
                    .Position = Control.MousePosition
                End With
                ' DocumentID maps to module SI, menu SO; ObjectID maps to module DM, menu OBJ.
                Select Case fdName
                    Case "DocumentID"
                        MenuRun.ModuleID = "SI"
                        MenuRun.MenuID = "SO"
                    Case "ObjectID"
                        MenuRun.ModuleID = "DM"
                        MenuRun.MenuID = "OBJ"
                End Select
                ' The extra parentheses pass the argument as an expression, so a ByRef parameter
                ' could not replace this local variable.
                Cyvotor.ALL.MenuAll.JS_MenuFR((MenuRun))
        End Select
    End Sub

End Class
