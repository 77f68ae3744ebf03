' Runs the search, detail loading, cell locking, add/copy/delete/edit handlers and pre-save checks
' for a selling document form. Find saves a session record, then runs a stored procedure into _dt,
' which bds binds to the list grid and the action bar. LoadDetail fills _dtD, which the item and
' account grids share, and stores a stamp in lblStampID. LockCell then sets each cell's read-only
' flag from nudiStatus and the row's iLock value. Add and Copy set the action bar to status 2 with
' a new lblMRowID, and Edit sets status 3. BefSave runs BefDetail first, then the invoice,
' account, grid and store checks, and in status 3 compares the stamp against the one read at load
' time.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports DevComponents.DotNetBar
Imports Cyvotor.FR
Imports Cyvotor.ALL
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports DevComponents.Editors
Imports Cyvotor.Libs.Subs

Partial Public Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _oSession As New JS_Session
        With _oSession
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Exit Sub
        End With

        Dim _param() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _value() As Object = {RowID, _Where1, _Where2, JS_OutputName}

        ' The result replaces _dt. bds is then rebound, and the action bar and list grid follow
        ' the new table before LockEdit runs.
        _dt = JS_fReturnDataTable("SI_spSellingItem_Find", _param, _value, True)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()

        ' Details load only when a tab other than the list tab (index 0) is selected. They use
        ' whatever header ID lblMRowID holds at that point.
        If sptList.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' _dtD is the single source of dgvItem, dgvAcct and the grid bar, so an edit in either grid
    ''' changes the same rows. CheckItemBal relies on this when it reads dgvAcct at a dgvItem row
    ''' index.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtD = JS_fReturnDataTable("SI_spSellingItemDetail_Load", _
                                   New String() {"@MRowID", "@TransID"}, _
                                   New Object() {_MRowID, TransID}, True)

        dgvItem.DataSource = _dtD
        dgvAcct.DataSource = _dtD
        JS_GridBar1.Data = _dtD

        ' The stamp read here stays in lblStampID. In status 3, BefSave reads the stamp again and
        ' refuses to save if the two differ.
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()

        LockCell()
    End Sub

    Private Sub LockCell()
        Dim _i As Integer = 0
        For _i = 0 To dgvItem.RowCount - 1
            LockCell(_i)
        Next
    End Sub

    ''' <summary>
    ''' With status above 0, the key columns are read-only and the row is tagged "Locked". With
    ''' status 0 and iLock 0, ItemID and ColorID follow the row's ReadOnly, and they are locked
    ''' along with Length and Width when RowID differs from PRowID. Any other iLock locks those four
    ''' columns. iLock 3 also tags the row and disables delete. Nothing in this method turns delete
    ''' back on.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        If nudiStatus.Value > 0 Then
            For _i = 0 To dgvItem.ColumnCount - 1
                Select Case dgvItem.Columns(_i).Name
                    Case "ItemID", "ColorID", "StoreID", "LocationID", "Factor", "InvQty", "VolQty", "InvAcctID" : dgvItem(_i, _Row).ReadOnly = True
                    Case Else :
                End Select
            Next
            dgvItem.Rows(_Row).Tag = "Locked"
        Else
            If dgvItem("iLock", _Row).Value = 0 Then
                dgvItem("ItemID", _Row).ReadOnly = dgvItem.Rows(_Row).ReadOnly
                dgvItem("ColorID", _Row).ReadOnly = dgvItem.Rows(_Row).ReadOnly
                dgvItem.Rows(_Row).Tag = ""
                If Not dgvItem("RowID", _Row).Value.Equals(dgvItem("PRowID", _Row).Value) Then
                    dgvItem("ItemID", _Row).ReadOnly = True
                    dgvItem("ColorID", _Row).ReadOnly = True
                    dgvItem("Length", _Row).ReadOnly = True
                    dgvItem("Width", _Row).ReadOnly = True
                End If
            Else
                dgvItem("Length", _Row).ReadOnly = True
                dgvItem("Width", _Row).ReadOnly = True
                dgvItem("ItemID", _Row).ReadOnly = True
                dgvItem("ColorID", _Row).ReadOnly = True
                If dgvItem("iLock", _Row).Value = 3 Then
                    dgvItem.Rows(_Row).Tag = "Locked"
                    JS_ActionBar1.DelEnable = False
                End If
            End If
        End If

        ' Factor is editable only when the status is 0, the row's IsFixedFactor is false and
        ' IsSameUM reports different units. Failing any one makes it read-only.
        dgvItem("Factor", _Row).ReadOnly = nudiStatus.Value > 0 OrElse Not (Not dgvItem("IsFixedFactor", _Row).Value AndAlso Not IsSameUM(_Row))
    End Sub

    ''' <summary>
    ''' The new empty row is added to _dt, but bds is positioned through JS_fViewIndex because the
    ''' row's view index can differ from its table index.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        sptList.SelectedTabIndex = 1

        _dt.Rows.Add()
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = 2

        lblMRowID.Text = JS_NewID()

        cldDocumentDate.Value = Today
        cldDebtDate.Value = Today
        cldInvDate.Value = Today

        nudInvValue.Value = 0
        txtInvNo.Text = ""

        cmbBranchID.Text = JS_BranchID

        nudiData.Value = 1
        nudiStatus.Value = 0
        ' The approval field is set to 1 when _Trans.IsApp is true and to 2 otherwise.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

        txtInvMode.Text = "CK/TM"
        txtCusContract.Text = "Mua bán"
        txtCusTruck.Text = "Đường biển"

        chkIsFixedCost.Checked = False
        chkIsVATCost.Checked = False
        chkIsLocked.Checked = False

        cmbProfileID.SelectedIndex = -1
        ' When the profile list holds exactly one entry, it is selected automatically.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If

        _Entry.iStatus = 0

        ' LoadDetail runs with the fresh ID, so the detail grids and the stamp are reloaded for
        ' the new header.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Dim _i As Integer, _j As Integer
        ' The branch is chosen by the Tag of the clicked sub-item.
        Select Case Sender.Tag
            Case "Copy"
                ' Copy is refused whenever lblSOID holds any text.
                If lblSOID.Text.Equals("") = False Then Exit Sub

                sptList.SelectedTabIndex = 1

                If _dt.Rows.Count <= 0 Then Exit Sub
                ' A row marked Deleted cannot have its values read, so copying stops.
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub

                ' Every column of the current row is copied, key columns included. The header ID
                ' is replaced by a new lblMRowID further down.
                Dim _row As DataRow = _dt.NewRow
                For _i = 0 To _dt.Columns.Count - 1
                    _row(_i) = CType(bds.Current, DataRowView).Row(_i)
                Next
                _dt.Rows.Add(_row)
                bds.Position = Libs.JS_fViewIndex(bds, _row)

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
                nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

                chkIsFixedCost.Checked = False
                chkIsVATCost.Checked = False
                chkIsLocked.Checked = False

                txtDocumentID.Focus()

                lblMRowID.Text = JS_NewID()

                ' The details already in _dtD are reused rather than reloaded. After JS_sDataCopy
                ' runs on the "RowID" column, every row's PRowID is cleared.
                JS_sDataCopy(_dtD, "RowID")
                For _j = 0 To _dtD.Rows.Count - 1
                    _dtD.Rows(_j)("PRowID") = ""
                Next
            Case "GJ"
                Print("GJ")
            Case "Inv"
                ' Invoice printing needs chkIsNoneVAT unchecked and an invoice value above 0. For
                ' example, a value of 0 with the box unchecked still shows the alert and exits.
                If chkIsNoneVAT.Checked = False AndAlso nudInvValue.Value > 0 Then
                Else
                    JS_sShowAlert("Phiếu này là phiếu Không hạch toán thuế GTGT." & vbCrLf & "Không in hóa đơn được." & vbCrLf & "Vui lòng kiểm tra lại.", "Thông báo")
                    Exit Sub
                End If

                Print("Inv")
        End Select
    End Sub

    ''' <summary>
    ''' LockEntry runs first. If AP_fLockDebt reports the current header as locked, delete is
    ''' disabled.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        Dim _Lock As Boolean = False

        _Lock = AP_fLockDebt(lblMRowID.Text)
        If _Lock Then JS_ActionBar1.DelEnable = False

        If Not JS_ActionBar1.DelEnable Then Exit Sub
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document code is read before Del removes the current row and moves bds.
        Dim _DocCode As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(TransID, "Delete", _DocCode, 0)
    End Sub

    ''' <summary>
    ''' The position is saved before the query runs. On success the row is removed and AcceptChanges
    ''' keeps the removal from staying pending. With 5 rows, deleting at position 4 leaves Count 4,
    ''' so the position becomes 3. Deleting at 2 keeps position 2, which is now the next row.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False

        Dim _param() As SqlParameter = {New SqlParameter}
        With _param(0)
            .ParameterName = "@MRowID"
            .Value = lblMRowID.Text
        End With

        Dim _p As Integer = bds.Position
        If JS_fExecuteNonQuery("SI_spSellingItem_Del", _param, True) Then
            Del = True
            bds.RemoveAt(_p)
            _dt.AcceptChanges()
            LockEdit()
            If _p = bds.Count Then
                bds.Position = _p - 1
            Else
                If _p > 0 Then bds.Position = _p
            End If
        End If
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' LockEntry can clear EditEnable, and in that case the edit stops before the status
        ' changes.
        LockEntry()
        If Not JS_ActionBar1.EditEnable Then Exit Sub
        JS_ActionBar1.Status = 3
        ' Reloading here refreshes lblStampID at the start of the edit, which the status 3 stamp
        ' check in BefSave depends on.
        LoadDetail(lblMRowID.Text)

        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)

        ' When AP_DateLocked.Check returns false, the date field is disabled and focus moves to
        ' the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()

        ' Or, not OrElse, is used so that every JS_fErrorPro call runs and each of the seven
        ' controls is processed even after the first failure.
        Dim _b As Boolean = JS_fErrorPro(nudOrglRate, Status)
        _b = _b Or JS_fErrorPro(cmbOrglID, Status)
        _b = _b Or JS_fErrorPro(txtMemoVN, Status)

        _b = _b Or JS_fErrorPro(cmbCusObjectID, Status)
        _b = _b Or JS_fErrorPro(cmbInvObjectID, Status)
        _b = _b Or JS_fErrorPro(cmbProfileID, Status)
        _b = _b Or JS_fErrorPro(cmbBranchID, Status)

        If _b Then
            sptDocument.SelectedTabIndex = 0

            Return False
        End If

        ' If either object has IsDenySelling set, both controls are marked and the header tab is
        ' shown.
        If cmbCusObjectID.ColValue("IsDenySelling") OrElse cmbInvObjectID.ColValue("IsDenySelling") Then
            AP_Err.SetError(cmbCusObjectID, "Đối tượng này bị cấm bán hàng.")
            AP_Err.SetError(cmbInvObjectID, "Đối tượng này bị cấm bán hàng.")
            sptDocument.SelectedTabIndex = 0

            Return False
        End If

        If Not JS_fDateVerified(cldDocumentDate, TransID) Then
            sptDocument.SelectedTabIndex = 0
            Return False
        End If

        If Not ControlRequire() Then Return False

        Return True
    End Function

    Private Function CheckItemBal() As Boolean
        CheckItemBal = True

        ' An empty grid passes as balanced.
        If dgvItem.RowCount <= 0 Then Exit Function

        Dim _ItemList As New AP_ItemList

        With dgvItem
            Dim _i As Integer
            For _i = 0 To .RowCount - 1
                ' Rows without an ItemID are skipped. Each remaining row takes its InvAcctID from
                ' dgvAcct at the same index.
                If JS_fIsNull(.Item("ItemID", _i).Value, "").Equals("") Then Continue For
                _ItemList.InvAcctID = dgvAcct.Item("InvAcctID", _i).Value
                _ItemList.StoreID = .Item("StoreID", _i).Value
                _ItemList.LocationID = ""
                _ItemList.ItemID = .Item("ItemID", _i).Value
                _ItemList.ColorID = .Item("ColorID", _i).Value
                _ItemList.ItemSize = 0
                _ItemList.InvQty = .Item("InvQty", _i).Value
                _ItemList.VolQty = .Item("VolQty", _i).Value
                _ItemList.RowAdd()
            Next
        End With

        With _ItemList
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = nudiData.Value
            ' Del runs before Save for this session and header, and then BalCheck runs. A false
            ' result shows an alert and returns False.
            .Del()
            .Save()
            If Not .BalCheck() Then
                JS_sShowAlert("Cấm xuất âm kho.", "Thông báo")
                CheckItemBal = False
            End If
        End With
    End Function

    Private Function BefSave() As Boolean
        _IsCalculating = False

        AP_Err.Clear()

        ' When BefDetail fails, Exit Function returns the default False.
        If Not BefDetail() Then Exit Function
        If txtInvRemarks.Text.Equals("") AndAlso dgvItem.RowCount > 0 Then txtInvRemarks.Text = dgvItem("ItemName", 0).Value
        ' The invoice number is derived from nudInvValue whenever the value is positive. Because
        ' of this, the empty txtInvNo check below is reached only when the value is 0 or less.
        If nudInvValue.Value > 0 Then txtInvNo.Text = JS_fInvNo(nudInvValue.Value)

        ' Invoice fields are required only when _AP.IsInvVAT is true, chkIsNoneVAT is unchecked
        ' and iData is above 0. Failures open tab 1.
        If _AP.IsInvVAT AndAlso Not chkIsNoneVAT.Checked AndAlso CByte(nudiData.Value) > 0 Then
            Dim _b As Boolean = JS_fErrorPro(txtInvSeri, Status, "")
            _b = _b Or JS_fErrorPro(txtInvName, Status, "")
            _b = _b Or JS_fErrorPro(txtTaxCode, Status, "")
            _b = _b Or JS_fErrorPro(txtInvRemarks, Status, "")
            If _b Then
                sptDocument.SelectedTabIndex = 1
                Return False
            End If

            If txtInvNo.Text.Equals("") Then
                If JS_fErrorPro(nudInvValue, Status, "") Then
                    sptDocument.SelectedTabIndex = 1
                    Return False
                End If
            End If
        End If

        ' Or runs both account checks so both controls get processed, and a failure opens tab 3.
        If JS_fErrorPro(cmbDebtAcctID, Status, "") Or JS_fErrorPro(cmbVATAcctID, Status, "") Then
            sptDocument.SelectedTabIndex = 3
            Return False
        End If

        If chkIsVATCost.Checked AndAlso JS_fErrorPro(cmbVATCostAcctID, Status, "") Then sptDocument.SelectedTabIndex = 3 : Return False

        ' Pending detail edits are committed to _dtD before the row checks, which clears the row
        ' states.
        _dtD.AcceptChanges()

        If dgvItem.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        ' The checks run in order and the first failure ends the save.
        If Not IsEarlyDue() Then Return False
        If Not IsOverDue() Then Return False
        If Not RequiredCellD() Then Return False
        If Not RequiredCellA() Then Return False
        If Not RequiredSub() Then Return False

        If Not JS_fCheckStoreAllow(dgvItem, "StoreID") Then Return False

        ' Only edits (status 3) compare the current stamp with the one stored when the details
        ' loaded. A difference means the document changed in the meantime, so the save is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim _s As String = _Stamp.StampGet()

            If String.Compare(_s, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function
End Class
