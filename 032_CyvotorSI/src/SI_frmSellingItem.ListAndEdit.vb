' Handles the list and edit side of the selling-item form. Find loads header rows into _dt, which
' feeds bds, the grid and the action bar, and LoadDetail fills _dtD for the current MRowID.
' LockCell then sets per-row read-only rules from the status and lock flags. The action-bar
' handlers add, copy, edit and delete records: each sets Status, resets defaults and reloads
' detail. BefDetail and CheckItemBal are boolean checks that return False and show errors or
' alerts when the form or stock balance fails.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports Cyvotor.ALL
Imports Cyvotor.ALL.Func
Imports Cyvotor.ALL.MenuAll
Imports System.Data.SqlClient

Partial Public Class SI_frmSellingItem
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Double-clicking a list row moves to the second tab, where the current record is shown.
    ''' </summary>
    Private Sub dgvList_DoubleClick(sender As Object, e As EventArgs) Handles dgvList.DoubleClick
        SuperTabControl1.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Only a right-click on a DocumentID or ObjectID cell opens a context menu. Any other button,
    ''' a header cell (negative index) or any other column is ignored.
    ''' </summary>
    Private Sub dgvList_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseClick
        If dgvList.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right = False Then Exit Sub
        Dim _ColName As String = dgvList.Columns(e.ColumnIndex).Name
        Select Case _ColName
            ' Both menus share the row id, the clicked cell value, the document date as both date
            ' bounds, the print permission and the mouse position. Only ModuleID and MenuID differ
            ' by column.
            Case "DocumentID", "ObjectID"
                Dim _MenuFR As New JS_MenuRun()
                With _MenuFR
                    .RowID = lblMRowID.Text
                    .EntryID = dgvList(_ColName, e.RowIndex).Value
                    .Date1 = cldDocumentDate.Value
                    .Date2 = cldDocumentDate.Value
                    .CanPrt = CanPrt
                    .Position = MousePosition
                End With
                Select Case _ColName
                    Case "DocumentID"
                        With _MenuFR
                            .ModuleID = "SI"
                            .MenuID = "SO"
                        End With
                    Case "ObjectID"
                        With _MenuFR
                            .ModuleID = "DM"
                            .MenuID = "OBJ"
                        End With
                End Select
                MenuAll.JS_MenuFR(_MenuFR)
        End Select
    End Sub
    ''' <summary>
    ''' Saves a session entry first (BranchID with code "%"). If Save12 returns False, the search
    ''' stops and the grid keeps its old data.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _Name As New JS_Session
        With _Name
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If .Save12 = False Then Exit Sub
        End With
        Dim _Para() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _Value() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        ' The same RowID sent as @SessionID is used to save the session above.
        _dt = JS_fReturnDataTable("SI_spSellingItem_Find", _Para, _Value, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        ' _dt is bound through bds, so the action bar and dgvList share one current position.
        dgvList.DataSource = bds
        LockEdit()
        ' Detail rows are reloaded only when the detail tab is showing. On the list tab, the cost
        ' of that query is skipped.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub
    ''' <summary>
    ''' dgvDetail and dgvAcct are bound to the same _dtD, so row index i means the same detail row
    ''' in both grids. CheckItemBal relies on this.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("SI_spSellingItemDetail_Load", New String() {"@MRowID", "@TransID"}, _
                                                                        New Object() {_MRowID, TransID}, True)
        dgvDetail.DataSource = _dtD
        dgvAcct.DataSource = _dtD
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        LockCell()
    End Sub
    Private Sub LockCell()
        For _i As Integer = 0 To dgvDetail.RowCount - 1
            LockCell(_i)
        Next
    End Sub
    ''' <summary>
    ''' When iStatus is above zero, the key, stock and account columns are read-only and the row is
    ''' tagged "Locked". Otherwise, ItemID, ColorID and ItemSize follow the row's own ReadOnly only
    ''' when iLock is 0 and no IRS header is linked. Any other case makes them read-only. iLock 3
    ''' also tags the row and turns off Delete.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        If nudiStatus.Value > 0 Then
            For _i As Integer = 0 To dgvDetail.ColumnCount - 1
                Dim _ColName As String = dgvDetail.Columns(_i).Name
                Select Case _ColName
                    Case "ItemID", "ColorID", "ItemSize", "StoreID", "LocationID", "Factor", "InvQty", "VolQty", "InvAcctID"
                        dgvDetail(_i, _Row).ReadOnly = True
                    End Select
            Next
            dgvDetail.Rows(_Row).Tag = "Locked"
        Else
            If dgvDetail("iLock", _Row).Value = 0 AndAlso lblIRSMRowID.Text.Equals("") Then
                dgvDetail("ItemID", _Row).ReadOnly = dgvDetail.Rows(_Row).ReadOnly
                dgvDetail("ColorID", _Row).ReadOnly = dgvDetail.Rows(_Row).ReadOnly
                dgvDetail("ItemSize", _Row).ReadOnly = dgvDetail.Rows(_Row).ReadOnly
                dgvDetail.Rows(_Row).Tag = ""
            Else
                dgvDetail("ItemID", _Row).ReadOnly = True
                dgvDetail("ColorID", _Row).ReadOnly = True
                dgvDetail("ItemSize", _Row).ReadOnly = True
                If dgvDetail("iLock", _Row).Value = 3 Then
                    dgvDetail.Rows(_Row).Tag = "Locked"
                    JS_ActionBar1.DelEnable = False
                End If
            End If
        End If
        ' Factor can't be edited when the status above zero locked it, when it is fixed for the
        ' item, or when IsSameUM says the units already match.
        dgvDetail("Factor", _Row).ReadOnly = If(nudiStatus.Value > 0 OrElse CBool(dgvDetail("IsFixedFactor", _Row).Value) = True OrElse IsSameUM(_Row) = True, True, False)
    End Sub
    ''' <summary>
    ''' Appends a blank header row, moves bds onto it through JS_fViewIndex, and puts the bar in
    ''' Status 2 with a fresh MRowID. nudiApp becomes 1 when the transaction type uses approval,
    ''' otherwise 2.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2
        lblMRowID.Text = JS_NewID()
        lblIRSMRowID.Text = ""
        cldDocumentDate.Value = Today
        cldDebtDate.Value = Today
        cldInvDate.Value = Today
        nudInvValue.Value = 0
        txtInvNo.Text = ""
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        nudiApp.Value = If(_Trans.IsApp = True, 1, 2)
        txtInvMode.Text = "CK/TM"
        txtCusContract.Text = "Mua bán"
        txtCusTruck.Text = "Đường biển"
        chkIsFixedCost.Checked = False
        chkIsVATCost.Checked = False
        chkIsLocked.Checked = False
        cmbProfileID.SelectedIndex = -1
        ' A profile is picked automatically only when the list holds exactly one choice.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled = True Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        _Entry.iStatus = 0
        ' Reloads detail for the new MRowID so both detail grids rebind to it.
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                ' Copy is refused while lblSOID holds a value, when the table is empty, or when
                ' the current row is marked deleted.
                If lblSOID.Text.Equals("") = False Then Exit Sub
                SuperTabControl1.SelectedTabIndex = 1
                If _dt.Rows.Count <= 0 Then Exit Sub
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                Dim _NewRow As DataRow
                _NewRow = _dt.NewRow()
                ' Every column is copied by index from the current row. The header fields are then
                ' reset to the same defaults as Add, and a new MRowID is issued.
                For _i As Integer = 0 To _dt.Columns.Count - 1
                    _NewRow(_i) = CType(bds.Current, DataRowView).Row.Item(_i)
                Next
                _dt.Rows.Add(_NewRow)
                bds.Position = Libs.JS_fViewIndex(bds, _NewRow)
                JS_ActionBar1.Status = 2
                cldDocumentDate.Value = Today
                cldDebtDate.Value = Today
                cldInvDate.Value = Today
                nudInvValue.Value = 0
                txtInvNo.Text = ""
                txtInvMode.Text = "CK/TM"
                txtCusContract.Text = "Mua bán"
                txtCusTruck.Text = "Đường biển"
                nudiStatus.Value = 0
                nudiData.Value = 1
                nudiApp.Value = If(_Trans.IsApp = True, 1, 2)
                chkIsFixedCost.Checked = False
                chkIsVATCost.Checked = False
                chkIsLocked.Checked = False

                txtDocumentID.Focus()
                lblMRowID.Text = JS_NewID()
                lblIRSMRowID.Text = ""
                ' After JS_sDataCopy on RowID, PRowID is blanked on every detail row.
                JS_sDataCopy(_dtD, "RowID")
                For _i As Integer = 0 To _dtD.Rows.Count - 1
                    _dtD.Rows(_i)("PRowID") = ""
                Next
            Case "GJ"
                Print("GJ")
            Case "Inv"
                ' The invoice prints only when the document is not flagged None-VAT and
                ' nudInvValue is above zero. Otherwise an alert is shown and nothing prints.
                If chkIsNoneVAT.Checked = False AndAlso nudInvValue.Value > 0 Then
                Else
                    JS_sShowAlert("Phiếu này là phiếu Không hạch toán thuế GTGT." & vbCrLf & "Không in hóa đơn được." & vbCrLf & "Vui lòng kiểm tra lại.", "Thông báo") : Exit Sub
                End If

                Print("Inv")
        End Select
    End Sub
    ''' <summary>
    ''' LockEntry runs first. A True from AP_fLockDebt for this MRowID also turns off Delete.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        Dim _Locked As Boolean = False
        _Locked = AP_fLockDebt(lblMRowID.Text)
        If _Locked = True Then JS_ActionBar1.DelEnable = False
        If JS_ActionBar1.DelEnable = False Then Exit Sub
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' Read before Del runs, since Del removes the current row and moves bds. The audit entry
        ' is written only when the delete succeeds.
        Dim _DocumnentID As String = txtDocumentID.Text
        If Del() = True Then JS_sAuditLog(MenuID, "Delete", _DocumnentID, 0)
    End Sub
    Private Function Del() As Boolean
        Del = False
        Dim Position As Integer, _Name As String
        _Name = "SI_spSellingItem_Del"
        Dim _Para As New SqlClient.SqlParameter, _Para_a(0) As SqlClient.SqlParameter
        With _Para
            .ParameterName = "@MRowID"
            .Value = lblMRowID.Text
        End With
        _Para_a(0) = _Para
        Position = bds.Position
        If JS_fExecuteNonQuery(_Name, _Para_a, True) = True Then
            Del = True
            bds.RemoveAt(Position)
            _dt.AcceptChanges()
            LockEdit()
            ' Repositions after removal. For example, deleting index 2 of 3 rows leaves a count of
            ' 2, so the position becomes 1. Deleting index 0 leaves the position unset.
            If Position = bds.Count Then
                bds.Position = Position - 1
            Else
                If Position > 0 Then
                    bds.Position = Position
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Edit stops when LockEntry leaves EditEnable off. Otherwise it enters Status 3 and reloads
    ''' detail. nudiApp keeps its value only when the transaction type uses approval; otherwise it
    ''' is forced to 2.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = If(_Trans.IsApp = True, nudiApp.Value, 2)
        ' When AP_DateLocked.Check returns False, the date box is disabled and focus goes to the
        ' branch instead.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub
    Private Function BefDetail() As Boolean
        Dim _val As Boolean
        AP_Err.Clear()
        ' Or chains every JS_fErrorPro call, so every listed control is checked and marked, not
        ' just the first one that fails. A True result means at least one error.
        _val = JS_fErrorPro(nudOrglRate, Status)
        _val = _val Or JS_fErrorPro(cmbOrglID, Status)
        _val = _val Or JS_fErrorPro(txtMemoVN, Status)
        _val = _val Or JS_fErrorPro(cmbCusObjectID, Status)
        _val = _val Or JS_fErrorPro(cmbInvObjectID, Status)
        _val = _val Or JS_fErrorPro(cmbProfileID, Status)
        _val = _val Or JS_fErrorPro(cmbBranchID, Status)
        If _val Then SuperTabControl2.SelectedTabIndex = 0 : Return False

        ' If either the customer or the invoice object has IsDenySelling set, both combos are
        ' flagged and the header tab is selected.
        If cmbCusObjectID.ColValue("IsDenySelling") = False AndAlso cmbInvObjectID.ColValue("IsDenySelling") = False Then
        Else
            AP_Err.SetError(cmbCusObjectID, "Đối tượng này bị cấm bán hàng.")
            AP_Err.SetError(cmbInvObjectID, "Đối tượng này bị cấm bán hàng.")
            SuperTabControl2.SelectedTabIndex = 0 : Return False
        End If


        ' The date check and ControlRequire run only after the earlier checks pass. Only the date
        ' failure switches back to the first tab.
        If JS_fDateVerified(cldDocumentDate, TransID) = False Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If ControlRequire() = False Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Returns True by default, including when there are no detail rows. Rows with an empty ItemID
    ''' are skipped.
    ''' </summary>
    Private Function CheckItemBal() As Boolean
        CheckItemBal = True
        If dgvDetail.RowCount <= 0 Then Exit Function
        Dim _itemlist As New AP_ItemList
        With dgvDetail
            For _i As Integer = 0 To dgvDetail.RowCount - 1
                If JS_fIsNull(dgvDetail("ItemID", _i).Value, "").Equals("") Then Continue For
                ' InvAcctID is read from dgvAcct at the same index, which is valid because both
                ' grids share _dtD.
                _itemlist.InvAcctID = dgvAcct("InvAcctID", _i).Value
                _itemlist.StoreID = dgvDetail("StoreID", _i).Value
                _itemlist.LocationID = JS_fIsNull(dgvDetail("LocationID", _i).Value, "")
                _itemlist.ItemID = dgvDetail("ItemID", _i).Value
                _itemlist.ColorID = dgvDetail("ColorID", _i).Value
                _itemlist.ItemSize = CInt(dgvDetail("ItemSize", _i).Value)
                _itemlist.InvQty = CDec(dgvDetail("InvQty", _i).Value)
                _itemlist.VolQty = CDec(dgvDetail("VolQty", _i).Value)
                _itemlist.RowAdd()
            Next
        End With

        ' Session, branch, MRowID and iData are set after all rows are added. Del, Save and
        ' BalCheck then run in that order, and a False balance shows an alert and makes the result
        ' False.
        With _itemlist
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = nudiData.Value
            .Del()
            .Save()
            If .BalCheck = False Then JS_sShowAlert("Cấm xuất âm kho.", "Thông báo") : CheckItemBal = False
        End With
    End Function
End Class
