' Runs the combine document form's detail grids, action bar handlers and pre-save checks. Two
' detail tables come from IV_spCombineDetail_Load, called with @IsImport 0 for dgvE and 1 for
' dgvI. Add, Copy and Edit each set the bar status, and Add and Edit then call LoadDetail, which
' reloads both grids, stores the document stamp in lblStampID and reapplies cell locks. BefSave
' chains header checks, grid checks, a stock balance check through AP_ItemList and, in status 3, a
' stamp comparison that needs the stamp LoadDetail stored. The header rows live in _dt behind bds,
' and lblMRowID carries the current document key between the steps.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Partial Public Class IV_frmCombine
    Inherits Cyvotor.Libs.JS_Form

#Region "Grid"
    ''' <summary>
    ''' Both tables are loaded before LockCell runs because the lock loops walk the grids' rows. The
    ''' stamp is read for the key in lblMRowID and kept in lblStampID so that BefSave can later see
    ''' whether the document changed since it was loaded.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtE = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spCombineDetail_Load", New String() {"@MRowID", "@IsImport"}, New Object() {_MRowID, 0}, True)
        dgvE.DataSource = _dtE
        _dtI = Cyvotor.Libs.Data.JS_fReturnDataTable("IV_spCombineDetail_Load", New String() {"@MRowID", "@IsImport"}, New Object() {_MRowID, 1}, True)
        dgvI.DataSource = _dtI

        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet

        LockCell()
    End Sub
    Private Sub LockCell()
        For iR As Integer = 0 To dgvE.RowCount - 1
            LockCellE(iR)
        Next
        For iR As Integer = 0 To dgvI.RowCount - 1
            LockCellI(iR)
        Next
    End Sub
    ''' <summary>
    ''' When nudiStatus is above zero, nine named columns become read-only and the row is tagged
    ''' "Locked". Factor's read-only flag is then set on every call from IsFixedFactor or IsSameUME
    ''' alone.
    ''' </summary>
    Private Sub LockCellE(ByVal _Row As Integer)
        With dgvE
            If nudiStatus.Value > 0 Then
                For iCol As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(iCol).Name
                        Case "ItemID", "ColorID", "ItemSize", "StoreID", "LocationID", "Factor", "InvQty", "VolQty", "InvAcctID"
                            .Item(iCol, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"
            End If
            .Item("Factor", _Row).ReadOnly = If(.Item("IsFixedFactor", _Row).Value OrElse IsSameUME(_Row), True, False)
        End With
    End Sub
    ''' <summary>
    ''' Same rules as LockCellE, applied to dgvI, with IsSameUMI deciding the Factor lock.
    ''' </summary>
    Private Sub LockCellI(ByVal _Row As Integer)
        With dgvI
            If nudiStatus.Value > 0 Then
                For iCol As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(iCol).Name
                        Case "ItemID", "ColorID", "ItemSize", "StoreID", "LocationID", "Factor", "InvQty", "VolQty", "InvAcctID"
                            .Item(iCol, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"
            End If
            .Item("Factor", _Row).ReadOnly = If(.Item("IsFixedFactor", _Row).Value OrElse IsSameUMI(_Row), True, False)
        End With
    End Sub
#End Region
#Region "ActionBar"
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The list may be sorted, so the new row's place in the view is found through
        ' JS_fViewIndex rather than taken from its index in _dt.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))

        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID
        cldDocumentDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        nudiData.Value = 1
        nudiStatus.Value = 0
        ' nudiApp becomes 1 when the transaction is marked IsApp and 2 otherwise. A profile is
        ' preselected only when the list holds exactly one entry.
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        chkIsFixedCost.Checked = False
        cmbProfileID.SelectedIndex = -1
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0

        ' In this one-line If, the text after the colon belongs to the Else branch, so SelectAll
        ' runs only when the date box gets the focus.
        If txtDocumentID.Enabled Then txtDocumentID.Focus() Else cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        Select Case Sender.Tag
            Case "Copy"
                SuperTabControl1.SelectedTabIndex = 1
                If _dt.Rows.Count <= 0 Then Exit Sub
                ' A Deleted row's values cannot be read, so copying from one is skipped.
                ' The list may be sorted, so the shown row is read through the binding, not by its place in the table.
                Dim drSrc As DataRow = CType(bds.Current, DataRowView).Row
                If drSrc.RowState = DataRowState.Deleted Then Exit Sub

                ' Every column is copied by index, and then the key, status, data flag and date
                ' are reset so that the copy is saved as a new document.
                Dim dr As DataRow = _dt.NewRow
                For iC As Integer = 0 To _dt.Columns.Count - 1
                    dr(iC) = drSrc.Item(iC)
                Next
                _dt.Rows.Add(dr)
                bds.Position = Libs.JS_fViewIndex(bds, dr)

                JS_ActionBar1.Status = JS_eStatus.AddNew
                lblMRowID.Text = JS_NewID
                nudiStatus.Value = 0
                nudiData.Value = 1
                cldDocumentDate.Value = Today
                txtDocumentID.Focus()
                JS_sDataCopy(_dtE, "RowID")
                JS_sDataCopy(_dtI, "RowID")
            Case "GJ"
                Print("GJ")
        End Select
    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        If Not JS_ActionBar1.DelEnable Then Exit Sub
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document ID is read before Del runs, because Del moves the binding position and the
        ' bound text box then shows another record.
        Dim DelContent As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(MenuID, "Delete", DelContent, 0)
    End Sub
    ''' <summary>
    ''' Returns True only when the delete procedure reports success; the grid and position are
    ''' touched only in that case.
    ''' </summary>
    Private Function Del() As Boolean
        Dim bRes As Boolean = False
        Dim P As Integer = bds.Position
        If Cyvotor.Libs.Data.JS_fExecuteNonQuery("IV_spCombine_Del", New String() {"@MRowID"}, New Object() {lblMRowID.Text}, True) Then
            bRes = True
            bds.RemoveAt(P)
            ' AcceptChanges drops the removed row from _dt so it does not stay pending as a
            ' deletion.
            _dt.AcceptChanges()
            LockEdit()
            ' With three rows and the last one (P=2) removed, Count becomes 2, so P equals Count
            ' and the position moves to 1. If P=1 is removed, the position stays 1, which is now
            ' the following row. If P=0 is removed, neither branch sets the position.
            If P = bds.Count Then bds.Position = P - 1 Else If P > 0 Then bds.Position = P
        End If
        Del = bRes
    End Function
#End Region
#Region "Handles ActionBar"

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        ' LockEntry decides EditEnable, so it must run before this check.
        If Not JS_ActionBar1.EditEnable Then Exit Sub

        JS_ActionBar1.Status = JS_eStatus.Edit
        LoadDetail(lblMRowID.Text)

        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        ' When AP_DateLocked.Check passes, the date stays editable. Otherwise the colon makes both
        ' disabling the date and focusing the branch part of the Else branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then cldDocumentDate.Focus() Else cldDocumentDate.Enabled = False : cmbBranchID.Focus()
    End Sub
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        ' Or, unlike OrElse, evaluates all three calls, so each control can be marked even when an
        ' earlier one already failed.
        If JS_fErrorPro(txtMemoVN, Status, "") Or JS_fErrorPro(cmbProfileID, Status, "") Or JS_fErrorPro(cmbBranchID, Status, "") Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        If Not ControlRequire() Then Return False

        Return True
    End Function
    Private Function CheckItemBal() As Boolean
        Dim bRes As Boolean = True
        ' An empty grid passes without any balance work.
        If dgvE.RowCount <= 0 Then Return bRes
        Dim _Load As New Cyvotor.ALL.AP_ItemList
        With dgvE
            For iR As Integer = 0 To .RowCount - 1
                ' Rows without an ItemID are skipped. LocationID goes through JS_fIsNull, so a
                ' missing location becomes an empty string while the other fields are converted
                ' directly.
                If JS_fIsNull(.Item("ItemID", iR).Value, "").Equals("") Then Continue For
                _Load.InvAcctID = CStr(.Item("InvAcctID", iR).Value)
                _Load.StoreID = CStr(.Item("StoreID", iR).Value)
                _Load.LocationID = JS_fIsNull(.Item("LocationID", iR).Value, "")
                _Load.ItemID = CStr(.Item("ItemID", iR).Value)
                _Load.ColorID = CStr(.Item("ColorID", iR).Value)
                _Load.ItemSize = CInt(.Item("ItemSize", iR).Value)
                _Load.InvQty = CDec(.Item("InvQty", iR).Value)
                _Load.VolQty = CDec(.Item("VolQty", iR).Value)
                _Load.RowAdd()
            Next
        End With

        With _Load
            .SessionID = RowID
            .BranchID = cmbBranchID.Text
            .MRowID = lblMRowID.Text
            .iData = CByte(nudiData.Value)
            ' Del, Save and BalCheck are called in that order on the same session, and only a
            ' False from BalCheck fails this check.
            .Del()
            .Save()
            If Not .BalCheck Then bRes = False
        End With
        _Load = Nothing
        Return bRes
    End Function
    Private Function BefSave() As Boolean
        dgvE.GridBottom.ErrorClear()
        dgvI.GridBottom.ErrorClear()
        ' Exit Function here returns the Boolean default, False.
        If Not BefDetail() Then Exit Function

        If dgvE.SummaryGet("InvQty") <= 0 AndAlso dgvI.SummaryGet("InvQty") > 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        ElseIf dgvE.SummaryGet("InvQty") > 0 AndAlso dgvI.SummaryGet("InvQty") <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            Return False
        End If

        If Not RequiredCellE() Then Return False
        If Not RequiredCellI() Then Return False
        If Not JS_fCheckStoreAllow(dgvE, "StoreID") Then Return False
        If Not JS_fCheckStoreAllow(dgvI, "StoreID") Then Return False
        If Not CheckItemBal() Then Return False
        If IsNoneIE() Then Return False

        ' With fixed cost, the two CostAmt totals must match exactly. The message is placed on the
        ' summary row of both grids.
        If chkIsFixedCost.Checked Then
            If dgvI.SummaryGet("CostAmt") <> dgvE.SummaryGet("CostAmt") Then
                dgvE.GridBottom.Item("CostAmt", 0).ErrorText = "Bút toán không cân. Vui lòng kiểm tra lại."
                dgvI.GridBottom.Item("CostAmt", 0).ErrorText = "Bút toán không cân. Vui lòng kiểm tra lại."
                Return False
            End If
        End If

        ' In status 3, the stamp is read again and compared with the one stored by LoadDetail. A
        ' difference means the document changed after it was loaded, so the save is refused.
        If Status = 3 Then
            _Stamp.MRowID = lblMRowID.Text
            Dim aStampID As String = _Stamp.StampGet
            If String.Compare(aStampID, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." + vbNewLine + _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." + vbNewLine + _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        Return True
    End Function

#End Region

#Region "Требуется"
    ''' <summary>
    ''' Each failing cell gets its error text and its column is made visible so the user can see it.
    ''' The function keeps checking after a failure so that all errors are marked at once.
    ''' </summary>
    Private Function RequiredCellE() As Boolean
        Dim bRes As Boolean = True

        With dgvE
            .ErrorClear()
            For iR As Integer = 0 To .RowCount - 1
                ' A blank ItemID is allowed only on the last grid row; a blank ItemID on any other
                ' row is flagged.
                If JS_fIsNull(.Item("ItemID", iR).Value, "").Equals("") AndAlso iR = .RowCount - 1 Then Continue For
                If JS_fIsNull(.Item("ItemID", iR).Value, "").Equals("") Then .Item("ItemID", iR).ErrorText = "Ô này bắt buộc nhập." : bRes = False
                If JS_fIsNull(.Item("StoreID", iR).Value, "").Equals("") Then .Item("StoreID", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("StoreID").Visible = True : bRes = False
                If .Item("Factor", iR).Value <= 0 Then .Item("Factor", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("Factor").Visible = True : bRes = False
                ' A factor of 1 is accepted only when IsSameUME holds. For example, a row whose
                ' units differ and whose factor is 1 is flagged.
                If .Item("Factor", iR).Value = 1 AndAlso Not IsSameUME(iR) Then .Item("Factor", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("Factor").Visible = True : bRes = False

                If JS_fC01(.Item("IsColor", iR).Value) = 1 Then
                    If JS_fIsNull(.Item("ColorID", iR).Value, "").Equals("") Then .Item("ColorID", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("ColorID").Visible = True : bRes = False
                End If
                If JS_fC01(.Item("IsSize", iR).Value) = 1 Then
                    If .Item("ItemSize", iR).Value = 0 Then .Item("ItemSize", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("ItemSize").Visible = True : bRes = False
                End If
                If JS_fIsNull(.Item("InvAcctID", iR).Value, "").Equals("") Then .Item("InvAcctID", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("InvAcctID").Visible = True : bRes = False

                If .Item("InvQty", iR).Value = 0 Then .Item("InvQty", iR).ErrorText = "Ô này bắt buộc nhập." : .Columns("InvQty").Visible = True : bRes = False
                ' When the units are the same but InvQty differs from VolQty, QtyCalcE recomputes
                ' the row. This does not change the result.
                If .Item("InvQty", iR).Value <> .Item("VolQty", iR).Value AndAlso IsSameUME(iR) Then QtyCalcE("InvQty", iR)
            Next
        End With

        Return bRes
    End Function

#End Region
End Class
