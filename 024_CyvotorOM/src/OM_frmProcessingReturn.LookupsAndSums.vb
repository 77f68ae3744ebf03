' Loads and checks the two detail grids of the processing-return form. A profile choice copies
' default codes into the header. The finished-goods grid (dgvF over _dtF) is filled from a PM
' session, an IRS entry or a PM document, and each time the profile's store and accounts are
' written onto every row. btnCalcM then saves that grid and has a stored procedure build the
' material grid (dgvM over _dtM). The shared fields _dtF, _dtM, _IsCalculating and _IsFChange link
' these steps, and the two IsOver checks ask the database for rows that break quantity limits.
Imports Cyvotor.Libs
Imports DevComponents.DotNetBar

Partial Public Class OM_frmProcessingReturn
    Inherits Cyvotor.Libs.JS_Form

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        ' The profile name is always shown. The defaults below are copied only when Status is
        ' above 1, so at Status 0 or 1 the header keeps its current values.
        If Status <= 1 Then Exit Sub
        nudiData.Value = CDec(cmbProfileID.ColValue("iData"))
        cmbVATAcctID.Text = CStr(cmbProfileID.ColValue("VATAcctID"))
        cmbJobID.Text = CStr(cmbProfileID.ColValue("JobID"))
        cmbCostID.Text = CStr(cmbProfileID.ColValue("CostID"))
        cmbACode1ID.Text = CStr(cmbProfileID.ColValue("ACode1ID"))
        cmbACode2ID.Text = CStr(cmbProfileID.ColValue("ACode2ID"))
        cmbACode3ID.Text = CStr(cmbProfileID.ColValue("ACode3ID"))
        cmbACode4ID.Text = CStr(cmbProfileID.ColValue("ACode4ID"))
        cmbACode5ID.Text = CStr(cmbProfileID.ColValue("ACode5ID"))
        cmbObjectID.Text = CStr(cmbProfileID.ColValue("ObjectID"))
        chkIsNoneVAT.Checked = CBool(cmbProfileID.ColValue("IsNoneVAT"))
        chkIsPost.Checked = CBool(cmbProfileID.ColValue("IsCheck1"))

        ' This runs after cmbObjectID is set from the profile, so it reads the object just chosen.
        ' An object flagged IsNoneVAT overrides the profile: none-VAT is forced on and IsPost off.
        If CBool(cmbObjectID.ColValue("IsNoneVAT")) Then
            chkIsNoneVAT.Checked = True
            chkIsPost.Checked = False
        End If
    End Sub

    Private Sub btnPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPM.Click
        If Not BefDetail() Then Exit Sub
        Dim _frm As New OM_frmProcessingReturnOM
        With _frm
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            ' The dialog is limited to the current ObjectID. On OK, its RowID is used both as the
            ' session to load and as the footer label.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim row As DataRow = .RowSelected
                LoadPM(.RowID)
                lblPMID.Text = .RowID
            End If
        End With
    End Sub

    Private Sub LoadPM(ByVal _SessionID As String)
        Dim _dt As New DataTable
        Dim sSQL As String = "PM_spProductionFinishedF_PM"
        Dim sParam() As String = {"@SessionID"}
        Dim sValue() As Object = {_SessionID}
        _dt = JS_fReturnDataTable(sSQL, sParam, sValue, True)
        ' Merging with preserveChanges True keeps the current values of rows already in _dtF that
        ' have the same key. Incoming columns that _dtF lacks are dropped because of
        ' MissingSchemaAction.Ignore. Rows from earlier loads are therefore kept, not replaced.
        _dtF.Merge(_dt, True, MissingSchemaAction.Ignore)

        ' The grid is cleared before it is rebound so that it rebuilds its rows from the merged
        ' table.
        dgvF.DataSource = Nothing
        dgvF.DataSource = _dtF
        Dim i As Integer
        For i = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            ' StoreID is overwritten only when the profile has a non-empty StoreID1. The two
            ' account columns are always overwritten.
            If Not cmbProfileID.ColValue("StoreID1").Equals("") Then dgvF.Item("StoreID", i).Value = cmbProfileID.ColValue("StoreID1")
            dgvF.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1") 'kho
            dgvF.Item("ExpAcctID", i).Value = cmbProfileID.ColValue("AcctID3") 'Giá vốn
            QtyCalcF("InvQty", i)
            _IsCalculating = False
            LockCellF(i)
        Next
        ' This runs after the loop, so every row has already received the defaults and been
        ' recalculated before the clean-up by FItemID.
        JS_sDelNone(_dtF, "FItemID")
        sptDetail.SelectedTabIndex = 0
    End Sub

    Private Sub btnCalcM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcM.Click
        ' A fresh ID is made on each click. The same value is passed to SaveF and to the
        ' calculation procedure as @SessionID, so the procedure works on the session just saved.
        ' If SaveF fails, _dtM is left untouched.
        RowID = JS_NewID()
        If Not BefDetail() Then Exit Sub
        If Not SaveF(RowID) Then Exit Sub
        _dtM = JS_fReturnDataTable("OM_spProcessingReturnM_Calc", _
                                   New String() {"@MRowID", "@SessionID"}, _
                                   New Object() {lblMRowID.Text, RowID}, True)
        dgvM.DataSource = Nothing
        dgvM.DataSource = _dtM
        Dim i As Integer
        For i = 0 To dgvM.RowCount - 1
            dgvM.Item("StoreID", i).Value = cmbProfileID.ColValue("StoreID2")
            dgvM.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID2")
            _IsCalculating = True
            QtyCalcM("InvQty", i)
            _IsCalculating = False
            LockCellM(i)
        Next
        ' The material grid now reflects the current finished goods, so the change mark is
        ' cleared. btnAlloF sets it again.
        _IsFChange = False
        sptDetail.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Returns True when the procedure returns any rows for this MRowID and session. It then
    ''' switches to the finished-goods tab and lists those rows in the error dialog. An empty result
    ''' returns False and shows nothing.
    ''' </summary>
    Private Function IsOverOFF(ByVal _SessionID As String) As Boolean
        Dim IsOver As Boolean = False
        Dim dtTmp As New DataTable

        dtTmp = JS_fReturnDataTable("OM_spProcessingReturnF_OverOF",
                                    New String() {"@MRowID", "@SessionID"},
                                    New Object() {lblMRowID.Text, _SessionID}, True)
        If dtTmp.Rows.Count > 0 Then
            IsOver = True
            sptDetail.SelectedTabIndex = 0
            JS_sErrorList(dtTmp, "Số lượng sản phẩm xuất trả lại không được vượt quá số lượng sản phẩm của đã nhận của từng LGC." & vbCrLf & _
                          "Anh/Chị vui lòng xem danh sách bên dưới để biết mặt hàng bị vượt quá số lượng đã nhận của LGC")
        End If
        Return IsOver
    End Function

    ''' <summary>
    ''' Works like IsOverOFF but calls the material procedure and switches to tab 1, the material
    ''' grid.
    ''' </summary>
    Private Function IsOverOFM(ByVal _SessionID As String) As Boolean
        Dim IsOver As Boolean = False
        Dim dtTmp As New DataTable

        dtTmp = JS_fReturnDataTable("OM_spProcessingReturnM_OverOF",
                                    New String() {"@MRowID", "@SessionID"},
                                    New Object() {lblMRowID.Text, _SessionID}, True)
        If dtTmp.Rows.Count > 0 Then
            IsOver = True
            sptDetail.SelectedTabIndex = 1
            JS_sErrorList(dtTmp, "Số lượng NVL tiêu hao không được vượt quá số lượng NVL đã trừ cho LGC." & vbCrLf & _
                          "Anh/Chị vui lòng xem danh sách bên dưới để biết NVL bị vượt quá số lượng đã xuất trừ")
        End If
        Return IsOver
    End Function

    Private Sub btnIRS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIRS.Click
        If Not BefDetail() Then Exit Sub
        Dim _frm As New ALL.JS_frmBarcodeRead
        ' The status message stays while the barcode dialog is open and is cleared afterwards,
        ' whether or not the user pressed OK.
        JS_ActionBar1.Msg("Đang thực hiện...")
        With _frm
            .TransID = "IS"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                IRSID(.EntryID)
            End If
        End With
        JS_ActionBar1.Msg("")
    End Sub

    Private Sub IRSID(ByVal _IRSID As String)
        ' Unlike LoadPM, this replaces _dtF with a new table instead of merging into it.
        _dtF = JS_fReturnDataTable("PM_spProductionFinishedF_IRID",
                                    New String() {"@IRID", "@TransID", "@ObjectID"},
                                    New Object() {_IRSID, TransID, cmbObjectID.Text}, True)
        ' An empty result shows the alert and returns before the grid is rebound.
        If _dtF.Rows.Count <= 0 Then
            JS_sShowAlert("Anh/Chị nhập số YCNK sai, hoặc YCNK này Chưa Duyệt hoặc Đã Đóng.", "Thông báo")
            Exit Sub
        End If
        If _dtF.Rows.Count > 0 Then
            lblIRSMRowID.Text = _dtF.Rows(0)("IRSMRowID")
        Else
            lblIRSMRowID.Text = ""
        End If
        dgvF.DataSource = Nothing
        dgvF.DataSource = _dtF
        With dgvF
            Dim i As Integer
            For i = 0 To .RowCount - 1
                _IsCalculating = True
                QtyCalcF("InvQty", i)
                LockCellF(i)
                ' Here each profile value goes through JS_fIsNull with the row's own value as the
                ' second argument, unlike the direct assignments in LoadPM and LoadPMID.
                .Item("StoreID", i).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), .Item("StoreID", i).Value) 'Kho
                .Item("OffAcctID", i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", i).Value) 'Có
                .Item("ExpAcctID", i).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", i).Value) 'Giá vốn
                _IsCalculating = False
            Next
        End With
        sptDetail.SelectedTabIndex = 0
    End Sub

    Private Sub btnPMID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPMID.Click

        ' The JS_fErrorPro check on the profile runs before the scan dialog opens.
        If JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub
        Dim frm As New ALL.JS_frmBarcodeRead
        With frm
            .TransID = "OM"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' PMInfo runs first so that the header's object and memo come from the same
                ' document whose lines are loaded next.
                PMInfo(.EntryID)
                LoadPMID(.EntryID)
                lblPMID.Text = .EntryID 'cập nhật ở footer
            End If
        End With
    End Sub

    Private Sub LoadPMID(ByVal _PMID As String)
        JS_sWait(True, "Vui lòng đợi . . .")
        ' This replaces _dtF entirely. TransID is fixed to "OM" here, not taken from the form's
        ' TransID.
        _dtF = JS_fReturnDataTable("OM_spProcessingReturnF_PMID",
                                    New String() {"@PMID", "@TransID"},
                                    New Object() {_PMID, "OM"}, True)
        dgvF.DataSource = _dtF
        Dim i As Integer
        For i = 0 To dgvF.RowCount - 1
            _IsCalculating = True
            If Not cmbProfileID.ColValue("StoreID1").Equals("") Then dgvF.Item("StoreID", i).Value = cmbProfileID.ColValue("StoreID1")
            dgvF.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1") 'kho
            dgvF.Item("ExpAcctID", i).Value = cmbProfileID.ColValue("AcctID3") 'Giá vốn
            QtyCalcF("InvQty", i)
            LockCellF(i)
            _IsCalculating = False
        Next
        JS_sDelNone(_dtF, "FItemID")
        sptDetail.SelectedTabIndex = 0
        JS_sWait(False, "")
    End Sub

    Private Sub PMInfo(ByVal _PMID As String)
        ' The same parameter is matched against DocumentID or Barcode, so either a typed document
        ' number or a scanned barcode finds the order. Only TransID 'OM' orders are searched.
        Dim StrSQL As String = "SELECT * FROM PM_tblProductionOrder WHERE ((DocumentID=@PMID) OR (Barcode=@PMID)) AND (TransID='OM')"
        Dim dt As New DataTable
        ' The final False is used with raw SQL text; the True passed in the other calls goes with
        ' stored procedure names.
        dt = JS_fReturnDataTable(StrSQL,
                                 New String() {"@PMID"},
                                 New Object() {_PMID}, False)
        ' Only the first matching row is used. If nothing matches, the header fields are left
        ' unchanged.
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                cmbObjectID.Text = JS_fIsNull(.Item("ObjectID"), "")
                txtMemoVN.Text = JS_fIsNull(.Item("MemoVN"), "")
            End With
        End If
    End Sub

    Private Sub btnAlloF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloF.Click
        sptDetail.SelectedTabIndex = 0

        ' The dialog gets the column names of the finished-goods table together with _dtF itself,
        ' so its allocation edits that table directly.
        Dim frm As New ALL.AP_frmItemSum
        With frm
            .MenuAllow = MenuAllow
            .ItemID = "FItemID"
            .ItemName = "ItemName"
            .ColorID = "FColorID"
            .ItemSize = "FItemSize"
            .iStatus = Status
            .Data = _dtF
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The cost allocation changed the finished goods, so the mark is set, and each
                ' row's amounts are recomputed from its new quantity.
                _IsFChange = True
                With dgvF
                    Dim i As Integer
                    For i = 0 To .RowCount - 1
                        AmtCalcGC("InvUnit", i)
                    Next
                End With
            End If

        End With

    End Sub

    Private Sub btnAlloM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloM.Click
        sptDetail.SelectedTabIndex = 1
        Dim frm As New ALL.AP_frmItemSum
        With frm
            .MenuAllow = MenuAllow
            .ItemID = "MItemID"
            .ItemName = "ItemName"
            .ColorID = "MColorID"
            .ItemSize = "MItemSize"
            .iStatus = Status
            .Data = _dtM
            ' After allocating materials, the change mark that btnAlloF sets is cleared again.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _IsFChange = False
            End If
        End With
    End Sub
End Class
