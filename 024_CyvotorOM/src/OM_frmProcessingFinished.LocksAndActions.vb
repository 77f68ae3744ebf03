' Controls row locking for the three detail grids (dgvF, dgvS, dgvM) and the action-bar handlers
' that add, edit, delete and validate a document. LockCell* reads nudiStatus: a positive status
' makes every column outside a fixed editable list read-only and tags the row "Locked". Add resets
' the header with status 0, and Edit sets action-bar Status 3; both then call LoadDetail. Before
' saving, BefDetail checks header controls, and BefSave checks the detail grids, store
' permissions, sub-account requirements (via RequiredSub) and, in edit mode, the concurrency
' stamp.
Imports Cyvotor.CZ.Common
Imports Cyvotor.ALL.Common
Imports Cyvotor.CZ
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Partial Public Class OM_frmProcessingFinished
    Inherits Libs.JS_Form

    ''' <summary>
    ''' Khóa GridCell nhập kho sản phẩm
    ''' </summary>
    Private Sub LockCellF(ByVal _Row As Integer)
        ' Columns in the Case list are skipped, so their ReadOnly flag stays as it was. When the
        ' status is not positive, only the row Tag changes.
        With dgvF
            If nudiStatus.Value > 0 Then
                For _c As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(_c).Name
                        Case "FItemID", "FColorID", "FItemSize", "StoreID", "LocationID", _
                             "Factor", "InvQty", "VolQty", "InvAcctID"
                        Case Else
                            .Item(_c, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"
            Else
                .Rows(_Row).Tag = ""
            End If
            ' Runs for every status. Factor is read-only when IsFixedFactor is true or when both
            ' unit columns hold the same ID, and editable otherwise.
            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMF(_Row)
        End With
    End Sub

    Private Function IsSameUMS(ByVal _Row As Integer) As Boolean
        With dgvS
            ' Equals is called on the InvUMID value itself, so that cell must not hold Nothing.
            ' Two DBNull cells compare equal.
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

    ''' <summary>
    ''' Same rules as LockCellF, applied to dgvS with the same editable column names, FItemID
    ''' included.
    ''' </summary>
    Private Sub LockCellS(ByVal _Row As Integer)
        With dgvS
            If nudiStatus.Value > 0 Then
                For _c As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(_c).Name
                        Case "FItemID", "FColorID", "FItemSize", "StoreID", "LocationID", _
                             "Factor", "InvQty", "VolQty", "InvAcctID"
                        Case Else
                            .Item(_c, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"
            Else
                .Rows(_Row).Tag = ""
            End If
            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMS(_Row)
        End With
    End Sub

    Private Function IsSameUMF(ByVal _Row As Integer) As Boolean
        With dgvF
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

    ''' <summary>
    ''' Same as LockCellF, except the editable item columns are the M-prefixed ones.
    ''' </summary>
    Private Sub LockCellM(ByVal _Row As Integer)
        With dgvM
            If nudiStatus.Value > 0 Then
                For _c As Integer = 0 To .ColumnCount - 1
                    Select Case .Columns(_c).Name
                        Case "MItemID", "MColorID", "MItemSize", "StoreID", "LocationID", _
                             "Factor", "InvQty", "VolQty", "InvAcctID"
                        Case Else
                            .Item(_c, _Row).ReadOnly = True
                    End Select
                Next
                .Rows(_Row).Tag = "Locked"
            Else
                .Rows(_Row).Tag = ""
            End If
            .Item("Factor", _Row).ReadOnly = .Item("IsFixedFactor", _Row).Value OrElse IsSameUMM(_Row)
        End With
    End Sub

    Private Function IsSameUMM(ByVal _Row As Integer) As Boolean
        With dgvM
            Return .Item("InvUMID", _Row).Value.Equals(.Item("VolUMID", _Row).Value)
        End With
    End Function

End Class

#Region "*** Action ***"
Partial Public Class OM_frmProcessingFinished
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dtList.Rows.Add()
        ' The new row's position in bds is found with JS_fViewIndex from the last table row, not
        ' taken as the last view index.
        bds.Position = Libs.JS_fViewIndex(bds, _dtList.Rows(_dtList.Rows.Count - 1))
        lblMRowID.Text = JS_NewID()
        lblIRSMRowID.Text = ""

        cldDocumentDate.Value = Today
        nudInvValue.Value = 0
        cldInvDate.Value = Today
        cmbBranchID.Text = JS_BranchID
        ' Status 0 keeps LockCell* from locking the new document's rows. nudiApp is 1 when
        ' _Trans.IsApp, else 2.
        nudiData.Value = 1
        nudiStatus.Value = 0
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)

        chkIsHadOV.Checked = False
        chkIsFixedCostF.Checked = False
        chkIsFixedCostM.Checked = False
        ' Status 2 marks a new document, so BefSave skips its stamp check, which runs only for
        ' Status 3.
        JS_ActionBar1.Status = 2
        cmbProfileID.SelectedIndex = -1
        ' Clear the profile first, then auto-pick it only when there is a single choice.
        If cmbProfileID.ItemCount = 1 Then cmbProfileID.SelectedIndex = 0
        If txtDocumentID.Enabled Then
            txtDocumentID.Focus()
        Else
            cldDocumentDate.Focus()
            cldDocumentDate.SelectAll()
        End If
        ' Reloads the detail grids for the new, still unsaved MRowID.
        LoadDetail(lblMRowID.Text)
    End Sub

    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        ' LockEntry runs before DelEnable is read, so the alert reflects the current document.
        LockEntry()
        If JS_ActionBar1.DelEnable = False Then JS_sShowAlert("Phiếu này cấm xóa.", "Thông báo")
    End Sub

    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document ID is read before Del, because Del removes the row and moves the binding
        ' position.
        Dim _DocumentID As String = txtDocumentID.Text
        If Del() Then
            JS_sAuditLog(MenuID, "Delete", _DocumentID, 0)
            LockEdit()
        End If
    End Sub

    Private Function Del() As Boolean
        Dim _kq As Boolean = False
        Dim _Sql As String = "PM_spProductionFinished_Del"
        Dim _Par(0) As SqlClient.SqlParameter
        _Par(0) = New SqlClient.SqlParameter
        _Par(0).ParameterName = "@MRowID"
        _Par(0).Value = lblMRowID.Text
        ' The position is saved before RemoveAt so a neighbouring row can be reselected
        ' afterwards.
        Dim _p As Integer = bds.Position
        If Data.JS_fExecuteNonQuery(_Sql, _Par, True) Then
            _kq = True
            bds.RemoveAt(_p)
            ' Commits the removal in _dtList so it is not left as a pending deletion.
            _dtList.AcceptChanges()
            ' Example: with 5 rows, deleting position 4 leaves Count 4, so the position moves to
            ' 3. Deleting position 2 keeps position 2, which is now the next row. Deleting
            ' position 0 of a single row gives position -1.
            If _p = bds.Count Then
                bds.Position = _p - 1
            ElseIf _p > 0 Then
                bds.Position = _p
            End If
        End If
        Return _kq
    End Function

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        sptList.SelectedTabIndex = 1
        LockEntry()
        If JS_ActionBar1.EditEnable = False Then
            JS_sShowAlert("Phiếu này cấm sửa.", "Thông báo") : Exit Sub
        End If

        ' Status 3 (edit) turns on the stamp comparison in BefSave.
        JS_ActionBar1.Status = 3
        LoadDetail(lblMRowID.Text)
        nudiApp.Value = IIf(_Trans.IsApp, 1, 2)
        ' The date stays editable only when AP_DateLocked.Check passes. Otherwise it is disabled
        ' and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub

    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        Dim _IsErr As Boolean
        ' Or instead of OrElse makes every JS_fErrorPro call run, so all empty controls are
        ' flagged at once.
        _IsErr = JS_fErrorPro(txtMemoVN, Status, "") _
               Or JS_fErrorPro(cmbObjectID, Status, "") _
               Or JS_fErrorPro(cmbProfileID, Status, "") _
               Or JS_fErrorPro(cmbBranchID, Status, "") _
               Or JS_fErrorPro(cmbDebtAcctID, Status, "")

        ' Each failure opens the tab holding the failing control: 0 for the header fields, 2 for
        ' the VAT account.
        If _IsErr = True Then sptCommon.SelectedTabIndex = 0 : Return False
        If Not JS_fDateVerified(cldDocumentDate, TransID) Then sptCommon.SelectedTabIndex = 0 : Return False
        If JS_fErrorPro(cmbVATAcctID, Status, "") Then sptCommon.SelectedTabIndex = 2 : Return False
        If ControlRequire() = False Then Return False
        Return True
    End Function

    Private Function BefSave() As Boolean
        ' Commits pending grid edits before the counts and cell checks read the tables.
        _dtF.AcceptChanges()
        _dtM.AcceptChanges()

        'Nếu chưa nhập nội dung phiếu thì gán đại nội dung chi tiết đầu tiên trên phiếu
        If txtInvRemarks.Text.Equals("") AndAlso dgvF.RowCount > 0 Then txtInvRemarks.Text = dgvF.Item("ItemName", 0).Value

        ' Only dgvF and dgvS rows count here. A document with rows in dgvM alone is still
        ' rejected.
        If dgvF.RowCount + dgvS.RowCount <= 0 Then
            JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        If IsNoneMaterial() Then
            JS_sShowAlert("1 Số sản phẩm chưa có định mức. Vui lòng kiểm tra lại", "Thông báo")
            sptDetail.SelectedTabIndex = 0 : Return False
        End If
        If IsKillItselft() Then
            sptDetail.SelectedTabIndex = 1
            JS_sShowAlert("1 Số sản phẩm có mã NVL là chính nó.", "Thông báo")
            Return False
        End If
        ' Any change to the requested products blocks saving until the material quantities are
        ' recalculated.
        If _IsFChange Then
            JS_sErrShow("Dữ liệu phần sản phẩm yêu cầu đã thay đổi. Bạn cần tính toán lại số lượng NVL cần sử dụng tương ứng lượng sản phẩm nhập kho.", "Thông báo lỗi ...")
            sptDetail.SelectedTabIndex = 1 : Return False
        End If

        ' The grids are checked in order F, S, M. Tabs are 0 for F, 2 for S and 1 for M.
        If Not RequiredCellF() Then Return False
        If Not JS_fCheckStoreAllow(dgvF, "StoreID") Then sptDetail.SelectedTabIndex = 0 : Return False

        If Not RequiredCellS() Then Return False
        If Not JS_fCheckStoreAllow(dgvS, "StoreID") Then sptDetail.SelectedTabIndex = 2 : Return False

        If Not RequiredCellM() Then Return False
        If Not JS_fCheckStoreAllow(dgvM, "StoreID") Then sptDetail.SelectedTabIndex = 1 : Return False

        If Not RequiredSub() Then Return False

        'Kiểm tra phiếu có bị tác động
        If Status = 3 Then
            ' The stored stamp is compared with the one held in lblStampID. Any difference means
            ' the document changed after it was loaded, so the save is refused.
            _Stamp.MRowID = lblMRowID.Text
            Dim _Stamp1 As String = _Stamp.StampGet
            If String.Compare(_Stamp1, lblStampID.Text) <> 0 Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If
        Return True
    End Function

    Private Function RequiredSub() As Boolean
        _dtF.AcceptChanges()
        Dim _kq As Boolean = True

        ' Collects distinct InvAcctID/OffAcctID/ExpAcctID combinations from rows with a non-empty
        ' ItemName. A DBNull ItemName does not equal "", so such rows are included.
        Dim _Par = (From _r In _dtF
                    Where Not _r.Item("ItemName").Equals("")
                    Group By _InvAcct = _r.Item("InvAcctID").ToString, _OffAcct = _r.Item("OffAcctID").ToString, _ExpAcct = _r.Item("ExpAcctID").ToString Into Group
                    Select InvAcctID = _InvAcct, OffAcctID = _OffAcct, ExpAcctID = _ExpAcct)

        ' Material rows contribute only inventory and offset accounts, with no expense account.
        Dim _Par2 = (From _r In _dtM
                     Where Not _r.Item("ItemName").Equals("")
                     Group By _InvAcct = _r.Item("InvAcctID").ToString, _OffAcct = _r.Item("OffAcctID").ToString Into Group
                     Select InvAcctID = _InvAcct, OffAcctID = _OffAcct)

        ' The accounts are staged under this form's RowID. Save must run before Check so that the
        ' Is* flags reflect them.
        Dim _CheckAcct As New AP_RequireSubAcct With {.SessionID = RowID}
        Dim i As Integer
        For i = 0 To _Par.Count - 1
            _CheckAcct.RowAdd(_Par(i).InvAcctID)
            _CheckAcct.RowAdd(_Par(i).OffAcctID)
            _CheckAcct.RowAdd(_Par(i).ExpAcctID)
        Next
        For i = 0 To _Par2.Count - 1
            _CheckAcct.RowAdd(_Par2(i).InvAcctID)
            _CheckAcct.RowAdd(_Par2(i).OffAcctID)
        Next
        _CheckAcct.Save() : _CheckAcct.Check()
        ' Each flag set by Check makes its matching combo mandatory. No check exits early, so
        ' every missing combo is flagged.
        If _CheckAcct.IsJob Then If JS_fErrorPro(cmbJobID, 2, "") Then _kq = False
        If _CheckAcct.IsCost Then If JS_fErrorPro(cmbCostID, 2, "") Then _kq = False
        If _CheckAcct.IsACode1 Then If JS_fErrorPro(cmbACode1ID, 2, "") Then _kq = False
        If _CheckAcct.IsACode2 Then If JS_fErrorPro(cmbACode2ID, 2, "") Then _kq = False
        If _CheckAcct.IsACode3 Then If JS_fErrorPro(cmbACode3ID, 2, "") Then _kq = False
        If _CheckAcct.IsACode4 Then If JS_fErrorPro(cmbACode4ID, 2, "") Then _kq = False
        If _CheckAcct.IsACode5 Then If JS_fErrorPro(cmbACode5ID, 2, "") Then _kq = False
        ' Any failure switches to tab 2, where these analysis combos sit alongside the VAT
        ' account.
        If _kq = False Then sptCommon.SelectedTabIndex = 2
        _CheckAcct = Nothing
        Return _kq
    End Function

End Class
#End Region
