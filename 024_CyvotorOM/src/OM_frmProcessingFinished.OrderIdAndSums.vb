' Loads a production order into this form's finished-goods and secondary grids, and handles the
' allocation dialogs and grid add/remove events. LoadPMID merges the order's finished rows into
' _dtF and loads both detail sets. It then recalculates quantities, locks cells, and fills store
' and accounts from cmbProfileID. PMInfo fills header fields from the matching order. The
' allocation buttons pass _dtF or _dtM to AP_frmItemSum and refresh totals on OK. The grid-bar
' handlers reapply row locking after rows are added or removed.
Imports Cyvotor.Libs

Partial Public Class OM_frmProcessingFinished
    Inherits Cyvotor.Libs.JS_Form

#Region "Nhap PMID"
    Private Sub LoadPMID(ByVal _PMID As String)
        Dim Dt As New DataTable
        Dim I As Integer

        ' The stored procedure receives the entered ID and the fixed TransID "OM". An empty result
        ' shows the alert and returns before anything is merged or loaded.
        Dt = JS_fReturnDataTable("PM_spProductionFinishedF_PMID", New String() {"@PMID", "@TransID"}, New Object() {_PMID, "OM"}, True)
        If Dt.Rows.Count <= 0 Then
            JS_sShowAlert("Anh/Chị nhập số LGC sai, hoặc LGC này Chưa Duyệt hoặc Đã Đóng.", "Thông báo")
            Exit Sub
        End If

        ' With preserveChanges True, rows matching by primary key keep their current values in
        ' _dtF. MissingSchemaAction.Ignore drops columns that _dtF lacks.
        _dtF.Merge(Dt, True, System.Data.MissingSchemaAction.Ignore)

        'Load tiep dtS, dtM, dt che tao, luu kho
        LoadDetailF()
        LoadDetailS()

        With dgvF
            For I = 0 To .RowCount - 1
                ' The flag stays raised only while this row's quantity, locking and store/account
                ' writes run, so code reading it can tell they come from this loop.
                _IsCalculating = True
                QtyCalcF("InvQty", I)
                LockCellF(I)
                ' Each cell passes the profile's column (StoreID1, AcctID1, AcctID3) to JS_fIsNull
                ' together with the row's current value.
                .Item("StoreID", I).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), .Item("StoreID", I).Value) 'Kho
                .Item("OffAcctID", I).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", I).Value) 'Giá vốn
                .Item("ExpAcctID", I).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", I).Value) 'Chi phí
                _IsCalculating = False
            Next
        End With

        With dgvS
            For I = 0 To .RowCount - 1
                _IsCalculating = True
                QtyCalcS("InvQty", I)
                LockCellS(I)
                .Item("StoreID", I).Value = JS_fIsNull(cmbProfileID.ColValue("StoreID1"), .Item("StoreID", I).Value) 'Kho
                .Item("OffAcctID", I).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID1"), .Item("OffAcctID", I).Value) 'Giá vốn
                .Item("ExpAcctID", I).Value = JS_fIsNull(cmbProfileID.ColValue("AcctID3"), .Item("ExpAcctID", I).Value) 'Chi phí
                _IsCalculating = False
            Next
        End With

        'Xoa ma mat hang rac de AllowUserToAddrows the thi sua lai luoi dgv
        JS_sDelNone(_dtF, "FItemID")
        sptDetail.SelectedTabIndex = 0
    End Sub

    Private Sub PMInfo(ByVal _PMID As String)
        Dim sSQL As String
        Dim Dr As DataRow
        Dim Dt As New DataTable

        ' One parameter is compared against both DocumentID and Barcode, so either identifier
        ' finds the order, limited to TransID 'OM'.
        sSQL = "SELECT * FROM PM_tblProductionOrder WHERE ((DocumentID=@PMID) OR (Barcode=@PMID)) AND (TransID='OM')"
        Dt = Data.JS_fReturnDataTable(sSQL, New String() {"@PMID"}, New Object() {_PMID}, False)
        If Dt.Rows.Count <= 0 Then Exit Sub

        ' If several orders match, only the first row fills the header.
        Dr = Dt.Rows(0)
        cmbObjectID.Text = JS_fIsNull(Dr.Item("ObjectID"), "")
        txtMemoVN.Text = Dr.Item("MemoVN")
        Dr = Nothing
    End Sub
#End Region

#Region "Allo Sum"
    Private Sub btnAlloF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloF.Click
        sptDetail.SelectedTabIndex = 0
        ' AcceptChanges commits pending edits so every row enters the dialog as unchanged.
        _dtF.AcceptChanges()
        Dim f As New Cyvotor.ALL.AP_frmItemSum
        With f
            .MenuAllow = MenuAllow
            .ItemID = "FItemID"
            .ItemName = "ItemName"
            .ColorID = "FColorID"
            .ItemSize = "FItemSize"
            .iStatus = Status
            .Data = _dtF
            ' Any result other than OK returns before amounts are recalculated or _IsFChange is
            ' set.
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End With
        With dgvF
            Dim i As Integer
            For i = 0 To .RowCount - 1
                ' Every finished row's amount is recomputed from its InvUnit after the dialog may
                ' have changed quantities.
                AmtCalcGC("InvUnit", i)
            Next
        End With
        _IsFChange = True
        dgvF.Summary()
    End Sub
    Private Sub btnAlloM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlloM.Click
        sptDetail.SelectedTabIndex = 1
        _dtM.AcceptChanges()
        Dim f As New Cyvotor.ALL.AP_frmItemSum
        With f
            .MenuAllow = MenuAllow
            .ItemID = "MItemID"
            .ItemName = "ItemName"
            .ColorID = "MColorID"
            .ItemSize = "MItemSize"
            .iStatus = Status
            .Data = _dtM
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End With
        dgvM.Summary()
        ' Unlike the finished-goods allocation, this path clears _IsFChange and recalculates no
        ' per-row amounts.
        _IsFChange = False
    End Sub
#End Region

#Region "Clear BackColor"
    Private Sub JS_GridBarF_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarF.AftRemoveClick, JS_GridBarF.AftAddClick
        With dgvF
            Dim i As Integer
            For i = 0 To .RowCount - 1
                ' Runs over every row, not only the added or removed one, so all rows are
                ' relocked.
                LockCellF(i)
            Next
        End With
    End Sub

    Private Sub JS_GridBarS_AftClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_GridBarS.AftRemoveClick, JS_GridBarS.AftAddClick
        With dgvS
            Dim i As Integer
            For i = 0 To .RowCount - 1
                LockCellS(i)
            Next
        End With
    End Sub
#End Region
End Class
