' Fills the detail grid of the inventory entry form from three sources: a barcode-read document, a
' selected-items session, and an Excel import. Every loader binds the shared table _dtD to
' dgvDetail and then walks the grid rows. The barcode and Excel loads replace _dtD, while the
' item-session load merges into it. Per-row QtyCalc runs with _IsCalculating raised. A separate
' button opens a follow-on menu for the current master row.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.JS_Form
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.JS_Grid

Partial Public Class IV_frmIEInventory
    Inherits Cyvotor.Libs.JS_Form

    Private Sub btnIRS_Click(sender As System.Object, e As System.EventArgs) Handles btnIRS.Click
        ' The load proceeds only while nudiStatus is zero or less and the grid has at most two
        ' rows. With three rows, the click does nothing.
        If nudiStatus.Value > 0 Then Exit Sub
        If dgvDetail.RowCount > 2 Then Exit Sub

        Dim _frm As New ALL.JS_frmBarcodeRead
        With _frm
            ' If TransID is "II", the barcode form gets "IR". Any other TransID gives "IS".
            .TransID = IIf(TransID.Equals("II"), "IR", "IS")
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                _dtD = JS_fReturnDataTable("IV_spIEInventoryDetail_IRSID", {"@IRSID", "@ObjectID", "@TransID"}, {.EntryID, cmbObjectID.Text, TransID}, True)
                dgvDetail.DataSource = _dtD
                If _dtD.Rows.Count > 0 Then
                    ' IRSMRowID is read from the first returned row only. An empty result clears
                    ' the label.
                    lblIRSMRowID.Text = _dtD.Rows(0)("IRSMRowID")
                Else
                    lblIRSMRowID.Text = ""
                End If
                For i As Integer = 0 To dgvDetail.RowCount - 1
                    ' The flag is raised for each row and cleared straight after its
                    ' recalculation.
                    _IsCalculating = True
                    LockCell(i)
                    Call QtyCalc("InvQty", i)
                    dgvDetail.Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1")
                    _IsCalculating = False
                Next
                JS_sDelNone(_dtD, "ItemID")
            End If
        End With
    End Sub
    Private Sub btnCFI_Click(sender As System.Object, e As System.EventArgs) Handles btnCFI.Click
        Dim _frm As New ALL.AL_frmItemSelected
        With _frm
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                CFILoad(.RowID)
            End If
        End With
    End Sub
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim dt As New DataTable
        dt = JS_fReturnDataTable("IV_spIEInventoryDetail_CFI", {"@SessionID"}, {_SessionID}, True)
        ' If the query returns nothing, _dtD and the grid stay unchanged.
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then Exit Sub

        ' Incoming columns that _dtD lacks are dropped, not added.
        _dtD.Merge(dt, False, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD
        With dgvDetail
            ' This loop covers every grid row, rows loaded earlier included, so their OffAcctID is
            ' overwritten too.
            For i As Integer = 0 To .RowCount - 1
                .Item("OffAcctID", i).Value = cmbProfileID.ColValue("AcctID1")
                LockCell(i)
            Next
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
        End With
        JS_sDelNone(_dtD, "ItemID")
    End Sub

    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Using _frm As New JS_frmImport(MenuID)
        If _frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The imported result replaces _dtD. Rows get QtyCalc only, with no cell locking or
            ' OffAcctID.
            _dtD = JS_fReturnDataTable("IV_spIEInventoryDetail_Imp", {"@OutputName"}, {JS_OutputName}, True)
            dgvDetail.DataSource = _dtD
            For i As Integer = 0 To dgvDetail.RowCount - 1
                _IsCalculating = True
                Call QtyCalc("InvQty", i)
                _IsCalculating = False
            Next
        End If
        End Using
    End Sub

    Private Sub btnConfirm_Click(sender As System.Object, e As System.EventArgs) Handles btnConfirm.Click
        Dim _run As New JS_MenuRun
        With _run
            .IsThrilldown = True
            .ModuleID = "IV"
            ' "II" opens menu IMI, and anything else opens IME.
            .MenuID = IIf(TransID = "II", "IMI", "IME") 'Run到领用单
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        ALL.MenuAll.JS_TransOpen(_run)
    End Sub
End Class
