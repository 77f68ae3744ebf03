' Loads selling-return documents into a master table, lets the user add, copy, edit and delete
' them, and checks them before saving. Find fills _dt through a stored procedure and binds it
' through bds, so the action bar and the list grid share one current row. LoadDetail fills _dtD
' for the current master id and feeds both the detail grid and the account grid. The master-row id
' label, the status value and the stamp label are shared state across all the handlers. BefSave
' runs the header, invoice, account and per-row checks in order, then compares the stamp taken at
' load time with a fresh read.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.JS_GridX
Imports Cyvotor.CZ.Class1
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Cyvotor.FR
Imports Cyvotor.SI.Class1
Imports Cyvotor.ALL.Func
Imports Cyvotor.ALL.Subs

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports System.Math

Partial Public Class SI_frmSellingReturn
    Inherits JS_Form

    ''' <summary>
    ''' Registers a session row for RowID before querying, then passes RowID, both filter fragments
    ''' and the output name to the find procedure.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim _Sess As New JS_Session
        With _Sess
            .CFID = "BranchID"
            .SessionID = RowID
            .iAllow = 1
            .CodeID = "%"
            ' If the session cannot be saved the method returns before the query, so the list
            ' keeps whatever it was bound to.
            If Not .Save12 Then Exit Sub
        End With
       

        Dim _ArrParam() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim _ArrValue() As Object = {RowID, _Where1, _Where2, JS_OutputName}

        ' _dt is replaced and bds rebound, so the action bar and the list grid move together over
        ' the new result.
        _dt = JS_fReturnDataTable("SI_spSellingItem_Find", _ArrParam, _ArrValue)
        bds.DataSource = _dt
        JS_ActionBar1.BindingBar = bds
        dgvList.DataSource = bds
        LockEdit()
        ' Detail is reloaded only when a tab other than the first is selected; on the list tab the
        ' detail grids keep what they last showed until LoadDetail runs again.
        If SuperTabControl1.SelectedTabIndex = 0 Then Exit Sub
        LoadDetail(lblMRowID.Text)
    End Sub

    ''' <summary>
    ''' Both detail grids bind the same _dtD, so an edit made in one grid appears in the other.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        ' load detail

        _dtD = JS_fReturnDataTable("SI_spSellingItemDetail_Load", New String() {"@MRowID", "@TransID"}, New Object() {_MRowID, "SI"})
        dgvDetail.DataSource = _dtD
        dgvAcct.DataSource = _dtD
        ' The stamp is read for the master id in the label, not for the argument; BefSave compares
        ' a fresh read against this value when Status is 3.
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet
        ' Locks are applied after binding so they act on the rows just loaded.
        LockCell()
    End Sub

    Private Sub LockCell()
        With dgvDetail
            For _Row = 0 To .RowCount - 1
                LockCell(_Row)
            Next
        End With
    End Sub

    ''' <summary>
    ''' When nudiStatus is above 0, the item, store, quantity and account cells of the row become
    ''' read-only and deletion is turned off. Otherwise the lock follows the row's iLock value and
    ''' whether an IRS master row is linked.
    ''' </summary>
    Private Sub LockCell(ByVal _Row As Integer)
        Dim _un As String
        With dgvDetail
            If nudiStatus.Value > 0 Then 'da xuat phieu nhap
                For _Col = 0 To .ColumnCount - 1
                    _un = .Columns(_Col).Name
                    Select Case _un
                        Case "ItemID", _
                                "ColorID", _
                                "ItemSize", _
                                "StoreID", _
                                "LocationID", _
                                "Factor", _
                                "InvQty", _
                                "VolQty", _
                                "InvAcctID"
                            .Item(_Col, _Row).ReadOnly = True
                    End Select
                Next
                JS_ActionBar1.DelEnable = False
            Else 'chua xuat phieu nhap
                ' Example: iLock 0 with the IRS label empty lets ItemID, ColorID and ItemSize
                ' follow the row's own ReadOnly. iLock 1, or any linked IRS row, locks all three.
                ' iLock 3 also tags the row "Locked" and disables delete.
                If .Item("iLock", _Row).Value = 0 AndAlso lblIRSMRowID.Text.Equals("") Then  ' 0:khong khoa
                    .Item("ItemID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Item("ColorID", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    .Item("ItemSize", _Row).ReadOnly = .Rows(_Row).ReadOnly
                    ' Clearing the Tag drops any "Locked" mark left from an earlier pass over this
                    ' row.
                    .Rows(_Row).Tag = ""
                Else
                    .Item("ItemID", _Row).ReadOnly = True
                    .Item("ColorID", _Row).ReadOnly = True
                    .Item("ItemSize", _Row).ReadOnly = True
                    If .Item("iLock", _Row).Value = 3 Then ' locked complete
                        .Rows(_Row).Tag = "Locked"
                        JS_ActionBar1.DelEnable = False
                    End If
                End If
                ' Factor can be edited only when IsFixedFactor is false and IsSameUM returns False
                ' for the row.
                .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUM(_Row)
            End If
        End With

    End Sub

#Region "Action bar"

#Region "Create Sub Item"
    ''' <summary>
    ''' Switches to the detail tab, appends a blank master row, puts the form in status 2 with a new
    ''' master id, and resets the header fields to their defaults.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        SuperTabControl1.SelectedTabIndex = 1
        _dt.Rows.Add()
        ' The new row is found through its view index because the position in bds can differ from
        ' its index in the table.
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
        ' The approval value is 1 when the transaction needs approval, otherwise 2.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        txtInvMode.Text = "CK/TM"
        txtCusContract.Text = "Mua bán"
        txtCusTruck.Text = "Đường biển"


        nudInvValue.Value = 0
        chkIsFixedCost.Checked = False
        chkIsVATCost.Checked = False

        chkIsLocked.Checked = False
        cmbProfileID.SelectedIndex = -1
        ' A profile is chosen automatically only when exactly one is offered.
        If cmbProfileID.ItemCount = 1 Then
            cmbProfileID.SelectedIndex = 0
        End If

        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If

        ' Reloads the detail grids, the stamp and the cell locks for the newly generated master
        ' id.
        LoadDetail(lblMRowID.Text)

    End Sub
    ' Handle for subitem add menu
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick

        ' The menu item's Tag chooses between copying the current document and printing the GJ or
        ' Inv form.
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                If _dt.Rows.Count <= 0 Then Exit Sub

                ' A row in the Deleted state cannot have its values read, so copying stops there.
                If CType(bds.Current, DataRowView).Row.RowState = DataRowState.Deleted Then Exit Sub
                Dim _newr As DataRow = _dt.NewRow
                ' Every column is copied by index; the header fields that must differ are then
                ' reset and a new master id is issued.
                For i As Integer = 0 To _dt.Columns.Count - 1
                    _newr(i) = CType(bds.Current, DataRowView).Row(i)
                Next
                _dt.Rows.Add(_newr)
                bds.Position = Libs.JS_fViewIndex(bds, _newr)
                JS_ActionBar1.Status = 2
                lblIRSMRowID.Text = ""
                cldDocumentDate.Value = Today
                cldDebtDate.Value = Today
                cldInvDate.Value = Today
                nudInvValue.Value = 0
                txtInvNo.Text = ""
                nudiStatus.Value = 0
                nudiData.Value = 1
                txtDocumentID.Focus()
                lblMRowID.Text = JS_NewID()
                JS_sDataCopy(_dtD, "RowID")

            Case "GJ"
                Print("GJ")
            Case "Inv"
                Print("Inv")
        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Delete stays disabled when AP_fLockDebt reports a lock for this master row.
    ''' </summary>
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' kiem tra khoa lock ky DateLocked
        LockEntry()
        Dim _Lock As Boolean = False
        _Lock = AP_fLockDebt(lblMRowID.Text)
        If _Lock Then JS_ActionBar1.DelEnable = False
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        Dim _DocID As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", _DocID)
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the delete procedure succeeds; on failure the grid and the table are
    ''' left untouched.
    ''' </summary>
    Private Function Del() As Boolean
        Const _SP1 As String = "SI_spSellingItem_Del"
        ' The position is saved before removal so the selection can be placed next to the deleted
        ' row.
        Dim _Key As Integer = bds.Position
        Dim _P1(0) As SqlParameter
        _P1(0) = New SqlParameter
        _P1(0).ParameterName = "@MRowID"
        _P1(0).Value = lblMRowID.Text
        If JS_fExecuteNonQuery(_SP1, _P1) Then
            Del = True

            bds.RemoveAt(_Key)
            ' AcceptChanges removes the row from _dt entirely instead of leaving it in the Deleted
            ' state.
            _dt.AcceptChanges()
            LockEdit()

            ' Example with 5 rows: deleting index 4 leaves a count of 4, so position becomes 3;
            ' deleting index 2 keeps position 2, now the following row.
            If _Key = bds.Count Then
                bds.Position = _Key - 1
            ElseIf _Key > 0 Then
                bds.Position = _Key
            End If

        End If


    End Function

    ''' <summary>
    ''' LockEntry can turn editing off, and in that case the form stays view-only. Otherwise status
    ''' 3 is set and the detail is reloaded, which also refreshes the stamp that BefSave compares
    ''' against.
    ''' </summary>
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        LockEntry()

        If Not JS_ActionBar1.EditEnable Then Exit Sub 'nếu người dùng chọn sửa với chỉ xem

        JS_ActionBar1.Status = 3


        LoadDetail(lblMRowID.Text)

        ' Keeps the current approval value only when the transaction needs approval; otherwise it
        ' is forced to 2.
        nudiApp.Value = IIf(_Trans.IsApp, nudiApp.Value, 2)


        ' When Check returns True the document date stays editable and gets focus; otherwise the
        ' date is disabled and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If

    End Sub


#End Region

#Region "Process Code"
    ' Them sua xoa
    Private Function BefDetail() As Boolean

        'Error Provider for Master
        AP_Err.Clear()

        ' Or rather than OrElse, so every control is checked and all missing fields are flagged at
        ' once.
        BefDetail = JS_fErrorPro(nudOrglRate, Status) _
            Or JS_fErrorPro(cmbOrglID, Status) _
            Or JS_fErrorPro(txtMemoVN, Status) _
            Or JS_fErrorPro(cmbCusObjectID, Status) _
            Or JS_fErrorPro(cmbInvObjectID, Status) _
            Or JS_fErrorPro(cmbProfileID, Status) _
            Or JS_fErrorPro(cmbBranchID, Status)

        If BefDetail Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        ' Exit Function returns the default False.
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Exit Function
        If Not ControlRequire() Then Exit Function
        Return True

    End Function

    ' Them sữa xoa
    Private Function BefSave() As Boolean
        ' Check again Lock date
        _IsCalculating = False
        If Not BefDetail() Then
            Return False
        End If

        ' A positive invoice value is turned into the invoice number text before the VAT checks,
        ' which need that number.
        If CDec(nudInvValue.Value) > 0 Then
            txtInvNo.Text = JS_fInvNo(CInt(nudInvValue.Value))
        End If

 
        ' The VAT invoice fields are required only when VAT invoices are enabled, the document is
        ' not marked non-VAT, and nudiData is above 0.
        If _AP.IsInvVAT AndAlso Not chkIsNoneVAT.Checked AndAlso CByte(nudiData.Value) > 0 Then
            If JS_fErrorPro(txtInvCode, Status) _
                Or JS_fErrorPro(txtInvSeri, Status) _
                Or JS_fErrorPro(txtInvName, Status) _
                Or JS_fErrorPro(txtTaxCode, Status) Then
                SuperTabControl2.SelectedTabIndex = 1 : Return False
            End If


            If txtInvNo.Text.Equals("") Then
                If JS_fErrorPro(nudInvValue, Status) Then
                    SuperTabControl2.SelectedTabIndex = 1 : Return False
                End If
            End If
        End If

        'Acct VAT
        If JS_fErrorPro(cmbDebtAcctID, Status) _
            Or JS_fErrorPro(cmbVATAcctID, Status) Then
            SuperTabControl2.SelectedTabIndex = 3 : Return False
        End If

        If chkIsVATCost.Checked Then
            If JS_fErrorPro(cmbVATCostAcctID, Status) Then SuperTabControl2.SelectedTabIndex = 3 : Return False
        End If

        _dtD.AcceptChanges()
       

        ' The checks run in order and stop at the first group that fails.
        If dgvDetail.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        ElseIf Not RequiredCellD() Then
            Return False
        ElseIf Not RequiredCellA() Then
            Return False
        ElseIf Not RequiredSub() Then
            Return False
        ElseIf Not JS_fCheckStoreAllow(dgvDetail, "StoreID") Then 'Check store allow in detail
            Return False

        End If

        ' Empty remarks take the item name of the first detail row.
        If txtInvRemarks.Text = "" Then txtInvRemarks.Text = dgvDetail.Item("ItemName", 0).Value

        ' Check stamp edit
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim _Stp As String = _Stamp.StampGet
            ' A stamp that differs from the one read at load time means the document was changed
            ' elsewhere during editing, so saving is refused.
            If Not String.Compare(_Stp, lblStampID.Text) = 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                    "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function

#Region "Required ...."
    ''' <summary>
    ''' Each failing cell gets its own error text rather than stopping at the first, and a hidden
    ''' column is made visible so its error can be seen. Quantities and amounts are recalculated
    ''' while scanning.
    ''' </summary>
    Private Function RequiredCellD() As Boolean
        RequiredCellD = True
        With dgvDetail
            .ErrorClear()
            For _Row = 0 To .RowCount - 1
                ' The last row with an empty ItemID skips every check, treated as the grid's blank
                ' entry row.
                If JS_fIsNull(.Item("ItemID", _Row).Value, "").Equals("") AndAlso _Row = .RowCount - 1 Then Continue For
                If JS_fIsNull(.Item("ItemID", _Row).Value, "").Equals("") Then
                    .Item("ItemID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredCellD = False
                End If
                'Kiem tra and check data when use VolUnit
                If .Item("Factor", _Row).Value <= 0 Then
                    .Item("Factor", _Row).ErrorText = "Ô này bắt buộc nhập."
                    RequiredCellD = False
                End If
                ' A factor of 1 when the units differ counts as not entered.
                If .Item("Factor", _Row).Value = 1 AndAlso Not IsSameUM(_Row) Then
                    .Item("Factor", _Row).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("Factor").Visible = True
                    RequiredCellD = False
                End If

                'Kiem tra and check data when use Store
                If JS_fIsNull(.Item("StoreID", _Row).Value, "").Equals("") Then
                    .Item("StoreID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("StoreID").Visible = True
                    RequiredCellD = False
                End If

                'Kiem tra and check data when use hasColor
                If JS_fC01(.Item("IsColor", _Row).Value) = 1 Then
                    If JS_fIsNull(.Item("ColorID", _Row).Value, "").Equals("") Then
                        .Item("ColorID", _Row).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ColorID").Visible = True
                        RequiredCellD = False
                    End If
                End If

                'Kiem tra and check data when use Size
                If JS_fC01(.Item("IsSize", _Row).Value) = 1 Then
                    If .Item("ItemSize", _Row).Value = 0 Then
                        .Item("ItemSize", _Row).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ItemSize").Visible = True
                        RequiredCellD = False
                    End If
                End If

                'INV GRID
                'Kiem tra and check data when use VATID
                If JS_fIsNull(.Item("VATID", _Row).Value, "").Equals("") Then
                    .Item("VATID", _Row).ErrorText = "Ô này bắt buộc nhập."
                    .Columns("VATID").Visible = True
                    RequiredCellD = False
                End If
                'calc InvQty from VolQty  


                If .Item("InvQty", _Row).Value <> .Item("VolQty", _Row).Value AndAlso IsSameUM(_Row) Then
                    QtyCalc("InvQty", _Row)
                End If
                ' Example: InvQty 3, Factor 12, VolQty 30 gives |36 − 30| = 6, above the 0.5
                ' tolerance, so InvQty is recalculated.
                If CDbl(JS_fABS(.Item("InvQty", _Row).Value * .Item("Factor", _Row).Value - .Item("VolQty", _Row).Value)) > 0.5 Then
                    QtyCalc("InvQty", _Row)
                End If
                ' Example: InvQty 2, InvUnit 100, OrglAmtBefDisc 150 gives |200 − 150| = 50, at
                ' least 10, so AmtCalc runs; rows with InvQty 0 are skipped.
                If .Item("InvQty", _Row).Value <> 0 AndAlso JS_fABS(.Item("InvQty", _Row).Value * .Item("InvUnit", _Row).Value - .Item("OrglAmtBefDisc", _Row).Value) >= 10 Then
                    AmtCalc("InvUnit", _Row)
                End If
            Next
        End With

        ' Any detail error brings the user back to the first tab of the detail tab control.
        If Not RequiredCellD Then SuperTabControl3.SelectedTabIndex = 0
    End Function

#End Region


#End Region
End Class
