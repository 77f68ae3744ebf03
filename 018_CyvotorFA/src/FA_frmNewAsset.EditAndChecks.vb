' Drives a fixed-asset acquisition document: the action bar's add, edit, delete, print and save
' events, plus the checks run before saving. The header row lives in _dt behind the binding source
' bds, and its asset lines live in _dtD behind dgvDetail. LoadDetail refreshes both the lines and
' a change stamp; BefSave later compares that stamp to catch edits made by someone else. Saving
' runs in a fixed order: header checks, VAT and account checks, line checks, analysis-code checks,
' the line save, ID generation, a duplicate check, and then the header save.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs, Cyvotor.Libs.ExecSQL, Cyvotor.Libs.Data
Imports Cyvotor.ALL
Imports Cyvotor.ALL.Func
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Partial Public Class FA_frmNewAsset
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' Reloads the lines for one document ID and records the document's current stamp in
    ''' lblStampID. BefSave compares against that stamp, so it must be refreshed whenever editing
    ''' starts or a save succeeds.
    ''' </summary>
    Private Sub LoadDetail(ByVal _MRowID As String)
        '-------------------Detail-------------------
        _dtD = JS_fReturnDataTable("FA_spNewAssetDetail_Load", New String() {"@MRowID"}, _
                                     New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtD
        '-------------------frmStampInfo
        _Stamp.MRowID = lblMRowID.Text
        lblStampID.Text = _Stamp.StampGet()
    End Sub
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        _dt.Rows.Add()
        ' The grid view may be sorted or filtered, so the new row's view index is looked up rather
        ' than assuming it is the last position.
        bds.Position = Libs.JS_fViewIndex(bds, _dt.Rows(_dt.Rows.Count - 1))
        JS_ActionBar1.Status = JS_eStatus.AddNew
        lblMRowID.Text = JS_NewID()
        cldDocumentDate.Value = Today
        cldDebtDate.Value = Today
        cldInvDate.Value = Today
        nudInvValue.Value = 0
        cmbBranchID.Text = JS_BranchID
        ' Fills the defaults for a new document. The approval combo gets 1 when _Trans.IsApp is
        ' set and 2 otherwise.
        cmbiData.SelectedValue = 1
        cmbiStatus.SelectedValue = 0
        cmbiApp.SelectedValue = IIf(_Trans.IsApp, 1, 2)
        chkIsImport.Checked = False
        chkIsNoneVAT.Checked = False
        ' With exactly one profile there is nothing to choose, so it is preselected.
        If cmbProfileID.ItemCount = 1 Then
            cmbProfileID.SelectedIndex = 0
        End If
        If txtDocumentID.Enabled Then txtDocumentID.Focus() _
        Else : cldDocumentDate.Focus() : cldDocumentDate.SelectAll()
        ' Binds the line grid and stamp to the freshly generated ID, so the new document never
        ' shows another document's lines.
        LoadDetail(lblMRowID.Text)
    End Sub
    Private Sub JS_ActionBar1_SubItemClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SubItemClick
        ' Only the "GJ" sub-item is handled; any other tag does nothing.
        Select Case Sender.Tag
            Case "GJ"
                Print("GJ")
        End Select
    End Sub
    Private Sub JS_ActionBar1_BefDelClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.BefDelClick
        LockEntry()
        '--------------------------------------------
        Dim _IsChange As Boolean = False
        'Kiểm tra thay đổi ở đây
        _IsChange = AP_fLockDebt(lblMRowID.Text)

        If _IsChange Then JS_ActionBar1.DelEnable = False
    End Sub
    Private Sub JS_ActionBar1_DeleteClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.DeleteClick
        ' The document number is captured before Del runs, because Del moves the binding position
        ' and the bound text box would then show another row.
        Dim _DocID As String = txtDocumentID.Text
        If Del() Then JS_sAuditLog(MenuID, "Delete", _DocID, 0)
    End Sub
    ''' <summary>
    ''' Deletes the current document through the stored procedure and returns True only when the
    ''' call succeeds; the local row is removed only after that.
    ''' </summary>
    Private Function Del() As Boolean
        Del = False
        Dim _Par(0) As SqlParameter
        _Par(0) = New SqlParameter
        _Par(0).ParameterName = "@MRowID"
        _Par(0).Value = lblMRowID.Text

        Dim _Pos As Integer
        _Pos = bds.Position
        If JS_fExecuteNonQuery("FA_spNewAsset_Del", _Par, True) Then
            Del = True
            bds.RemoveAt(_Pos)
            _dt.AcceptChanges()
            LockEdit()
            ' Picks the row to show after removal. For example, with 5 rows, deleting index 4
            ' leaves Count 4, so the position becomes 3. Deleting index 2 keeps position 2, which
            ' now holds the next row. Deleting the only row gives position -1.
            If _Pos = bds.Count Then
                bds.Position = _Pos - 1
            ElseIf _Pos > 0 Then
                bds.Position = _Pos
            End If
        End If
    End Function
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        SuperTabControl1.SelectedTabIndex = 1
        LockEntry()
        ' LockEntry may turn editing off, so the status is checked again after it runs.
        If JS_ActionBar1.EditEnable = False Then Exit Sub
        JS_ActionBar1.Status = JS_eStatus.Edit
        ' Reloads the lines and the stamp so the concurrency check in BefSave starts from the
        ' state at the beginning of the edit.
        LoadDetail(lblMRowID.Text)
        ' When Check returns True, the document date stays editable. Otherwise the date field is
        ' disabled and focus moves to the branch.
        If AP_DateLocked.Check(cldDocumentDate.Value) Then
            cldDocumentDate.Focus()
        Else
            cldDocumentDate.Enabled = False
            cmbBranchID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Checks the header fields. JS_fErrorPro returns True for a field in error, so the results are
    ''' Or-combined; every field is still checked and all of them get marked. Any failure jumps to
    ''' tab 0.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        '----------------Check Require-------------------------
        Dim _R1 As Boolean
        _R1 = JS_fErrorPro(nudOrglRate, Status, "")
        _R1 = _R1 Or JS_fErrorPro(cmbOrglID, Status, "")
        _R1 = _R1 Or JS_fErrorPro(cmbiData, Status, "")
        _R1 = _R1 Or JS_fErrorPro(txtMemoVN, Status, "")
        _R1 = _R1 Or JS_fErrorPro(cmbVenObjectID, Status, "")
        _R1 = _R1 Or JS_fErrorPro(cmbInvObjectID, Status, "")
        _R1 = _R1 Or JS_fErrorPro(cmbProfileID, Status, "")
        _R1 = _R1 Or JS_fErrorPro(cmbBranchID, Status, "")

        If _R1 Then SuperTabControl2.SelectedTabIndex = 0 : Return False

        If Not JS_fDateVerified(cldDocumentDate, TransID) Then SuperTabControl2.SelectedTabIndex = 0 : Return False
        ' Leaving through Exit Function returns the Boolean default False.
        If Not ControlRequire() Then Exit Function

        Return True
    End Function
    Private Function BefSave() As Boolean
        ' The VAT invoice fields are required only when the setup demands VAT invoices, cmbiData
        ' is numerically above 0 and the document is not marked as VAT-free. CByte fails on text
        ' that is not a number from 0 to 255.
        If Not BefDetail() Then Exit Function
        '----------------Check Require-------------------------
        If _AP.IsInvVAT AndAlso CByte(cmbiData.Text) > 0 AndAlso Not chkIsNoneVAT.Checked Then

            Dim _R2 As Boolean
            _R2 = JS_fErrorPro(txtInvSeri, Status, "")
            _R2 = _R2 Or JS_fErrorPro(nudInvValue, Status, "")
            _R2 = _R2 Or JS_fErrorPro(txtInvName, Status, "")
            _R2 = _R2 Or JS_fErrorPro(txtTaxCode, Status, "")
            If _R2 Then SuperTabControl2.SelectedTabIndex = 1 : Return False
        End If

        ' The posting accounts are all checked together, and any failure jumps to tab 3.
        Dim _R4 As Boolean
        _R4 = JS_fErrorPro(cmbDebtAcctID, Status, "")
        _R4 = _R4 Or JS_fErrorPro(cmbVATAcctID, Status, "")
        _R4 = _R4 Or JS_fErrorPro(cmbTAXImpAcctID, Status, "")
        _R4 = _R4 Or JS_fErrorPro(cmbVATImpAcctID, Status, "")
        _R4 = _R4 Or JS_fErrorPro(cmbExciseAcctID, Status, "")
        If _R4 Then SuperTabControl2.SelectedTabIndex = 3 : Return False

        '-------------------------------------------------------
        If dgvDetail.RowCount <= 0 Then JS_sErrShow("Anh/Chị phải nhập chi tiết mặt hàng.", "Thông báo lỗi ...") : Return False
        ' Line checks run first, then RequiredSub. RequiredSub reads the accounts on the lines, so
        ' it relies on RowID having already been set by SaveClick.
        If Not RequiredCell() Then Return False
        If Not RequiredSub() Then Return False
        '----------------BoSung_20151028-------------------------
        If txtInvRemarks.Text = "" Then txtInvRemarks.Text = dgvDetail("AssetName", 0).Value
        Dim _StampNew As String
        ' Only edits are stamp-checked. If the stamp changed since LoadDetail, another user saved
        ' in between, and the save is refused so that user's changes are not overwritten.
        If Status = JS_eStatus.Edit Then
            _Stamp.MRowID = lblMRowID.Text
            _StampNew = _Stamp.StampGet()
            If _StampNew <> lblStampID.Text Then
                JS_sErrShow("Chứng từ này thay đổi bởi 1 người dùng (UserID )trong quá khi anh/chị đang chỉnh sửa." & vbCrLf & _
                            "Để bảo toàn dữ liệu, hệ thống không thể lưu được." & vbCrLf & _
                            "Vui lòng nhấn Khôi phục và làm lại.", "Thông báo lỗi ...")
                Return False
            End If
        End If

        ' Any nonzero import tax base in the line summary marks the document as an import.
        If dgvDetail.SummaryGet("ImpTaxBaseAmt") <> 0 Then chkIsImport.Checked = True
        Return True
    End Function
    ''' <summary>
    ''' Collects the distinct account triples used by the lines. Lines whose three accounts are all
    ''' empty are skipped, and Group By removes duplicates. These are stored with the debt and VAT
    ''' accounts under the save's RowID session, and the analysis fields the accounts require are
    ''' then checked.
    ''' </summary>
    Private Function RequiredSub() As Boolean
        RequiredSub = True
        Dim _SubID = From _R As DataRow In _dtD.AsEnumerable() _
                     Let FAAcctID As String = _R("FAAcctID").ToString, _
                           DepAcctID As String = _R("DepAcctID").ToString, _
                           ExpAcctID As String = _R("ExpAcctID").ToString _
                     Where FAAcctID + DepAcctID + ExpAcctID <> "" _
                     Group By FAAcctID, DepAcctID, ExpAcctID _
                         Into Group Select FAAcctID, DepAcctID, ExpAcctID


        Dim _SubAcct As New AP_RequireSubAcct : With _SubAcct
            .SessionID = RowID
            .RowAdd(cmbDebtAcctID.Text)
            .RowAdd(cmbVATAcctID.Text)
            For RowIndex As Integer = 0 To _SubID.Count - 1
                .RowAdd(_SubID(RowIndex).FAAcctID)
                .RowAdd(_SubID(RowIndex).DepAcctID)
                .RowAdd(_SubID(RowIndex).ExpAcctID)
            Next
            .Save()
            .Check()
            ' A combo is only checked when one of the listed accounts requires it. Any failure
            ' sends the user to tab 3.
            If .IsJob Then If JS_fErrorPro(cmbJobID, 2, "") Then RequiredSub = False
            If .IsCost Then If JS_fErrorPro(cmbCostID, 2, "") Then RequiredSub = False
            If .IsACode1 Then If JS_fErrorPro(cmbACode1ID, 2, "") Then RequiredSub = False
            If .IsACode2 Then If JS_fErrorPro(cmbACode2ID, 2, "") Then RequiredSub = False
            If .IsACode3 Then If JS_fErrorPro(cmbACode3ID, 2, "") Then RequiredSub = False
            If .IsACode4 Then If JS_fErrorPro(cmbACode4ID, 2, "") Then RequiredSub = False
            If .IsACode5 Then If JS_fErrorPro(cmbACode5ID, 2, "") Then RequiredSub = False
            If Not RequiredSub Then SuperTabControl2.SelectedTabIndex = 3
        End With
    End Function
    ''' <summary>
    ''' Marks every empty required cell with error text instead of stopping at the first one.
    ''' Columns that may be hidden are made visible so the marks can be seen.
    ''' </summary>
    Private Function RequiredCell() As Boolean
        '---------------Bo sung 20150916----------------------
        RequiredCell = True

        With dgvDetail
            .ErrorClear()
            '-------------------------------------------------------
            Dim RowIndex As Integer
            ' A last row with no AssetID is treated as the grid's blank entry row and skipped. Any
            ' other row, including a last row that has an AssetID, is fully checked.
            For RowIndex = 0 To .RowCount - 1
                '----------Dong cuoi cung---------
                If (.Item("AssetID", RowIndex).Value Is DBNull.Value _
                    OrElse .Item("AssetID", RowIndex).Value = "") _
                    AndAlso RowIndex = .RowCount - 1 Then
                Else
                    If .Item("AssetID", RowIndex).Value Is DBNull.Value _
                       OrElse .Item("AssetID", RowIndex).Value = "" Then
                        .Item("AssetID", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("CardNo", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("CardNo", RowIndex).Value = "" Then
                        .Item("CardNo", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("VATID", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("VATID", RowIndex).Value = "" Then
                        .Item("VATID", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("FAAcctID", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("FAAcctID", RowIndex).Value = "" Then
                        .Item("FAAcctID", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("FAAcctID").Visible = True
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("DepAcctID", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("DepAcctID", RowIndex).Value = "" Then
                        .Item("DepAcctID", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("DepAcctID").Visible = True
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("ExpAcctID", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("ExpAcctID", RowIndex).Value = "" Then
                        .Item("ExpAcctID", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("ExpAcctID").Visible = True
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("FALife", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("FALife", RowIndex).Value <= 0 Then
                        .Item("FALife", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("FALife").Visible = True
                        RequiredCell = False
                    End If
                    '-------------------------------------------------------
                    If .Item("StatusID", RowIndex).Value Is DBNull.Value _
                        OrElse .Item("StatusID", RowIndex).Value = "" Then
                        .Item("StatusID", RowIndex).ErrorText = "Ô này bắt buộc nhập."
                        .Columns("StatusID").Visible = True
                        RequiredCell = False
                    End If
                End If
            Next
        End With
    End Function
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A fresh RowID is created before any checks, because RequiredSub uses it as its session
        ' and SaveDetail saves the lines under it.
        RowID = JS_NewID()
        If Not BefSave() Then Exit Sub
        If Not SaveDetail(RowID) Then Exit Sub
        ' AutoID runs before the duplicate check so that a generated document number is also
        ' checked for duplicates.
        If Not AutoID() Then Exit Sub
        If JS_DupEntryID(TransID, lblMRowID.Text, txtDocumentID.Text) Then _
                AP_Err.SetError(txtDocumentID, "Số chứng từ không được trùng.") : _
                txtDocumentID.Focus() : Exit Sub

        ' The status is captured before Save and LockEdit so the audit log records the action that
        ' was saved. A status of 2 is logged as "Add" and any other value as "Edit".
        Dim _StatusLc As Byte = Status
        If Save() Then
            ' Reloading after a save refreshes the lines and the stamp, so a later edit compares
            ' against the state just saved.
            LoadDetail(lblMRowID.Text)
            LockEdit()
            JS_sAuditLog(MenuID, IIf(_StatusLc = 2, "Add", "Edit"), txtDocumentID.Text, 0)
        End If
    End Sub
End Class
