' Partial form code that fills a receipt voucher's header and imports its detail lines. Header
' lookups show names for numeric codes, and changing the currency, rate or amount keeps the base
' amount in step. Three buttons (debt balances, DR requests, barcode scan) each open a modal
' picker and pass its result to a matching Load routine. Every Load routine merges
' stored-procedure rows into the shared _detailTable, rebinds both grids to it, reruns AmtCalc per
' row and then calls LockCell.
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Partial Public Class CB_frmReceiptVoucher
    Inherits Cyvotor.Libs.JS_Form

    Private Sub cmbCashAcctID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCashAcctID.SelectedIndexChanged
        cmbOrglID.Text = cmbCashAcctID.ColValue("OrglID")
        ' When Status is 1 or lower the handler stops after copying the currency code.
        If Status <= 1 Then Exit Sub

    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        ' A negative value is reset to 1; setting Value raises ValueChanged again, so the name
        ' lookup runs for 1.
        If nudiData.Value < 0 Then nudiData.Value = 1
        txtiDataName.Text = JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub

    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub

    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = JS_fSystemListGet("iRVStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        ' When Status is 1 or lower the currency change does not touch the rate.
        If Status <= 1 Then Exit Sub
        ' Setting the rate raises nudOrglAmt_ValueChanged, which recomputes the base amount from
        ' the new rate.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")

        ' String.Compare is case-sensitive, so the rate is forced to 1 and locked only on an exact
        ' match with the base currency code.
        If String.Compare(cmbOrglID.Text, _apSetup.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles both rate and amount changes, so editing either one recomputes nudBaseAmt through
    ''' JS_fOrgl2Base.
    ''' </summary>
    Private Sub nudOrglAmt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged, nudOrglAmt.ValueChanged
        If Status <= 1 Then Exit Sub
        nudBaseAmt.Value = JS_fOrgl2Base(cmbOrglID.Text, nudOrglAmt.Value, nudOrglRate.Value)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' Column 1 of the profile row is read by index, not by name.
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' Setting iData raises nudiData_ValueChanged, which refreshes txtiDataName.
        nudiData.Value = cmbProfileID.ColValue("iData")
    End Sub

    Private Sub btnDebt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading blocks a second click while the picker is open; it is cleared only after
        ' the dialog is disposed.
        If _FormLoading Then Exit Sub
        ' A True result from JS_fErrorPro stops before the picker opens.
        If JS_fErrorPro(cmbObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim m As AL_frmDebtBalList = New AL_frmDebtBalList
        With m
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .ObjectName = txtObjectName.Text
            .CBDate = cldDocumentDate.Value
            .DebtAcctID = "%"
            .iData = nudiData.Value
            .Memo = txtMemoVN.Text
            .Is1Row = False

            ' LoadDebt runs only on OK and receives the picker's RowID as the session key.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then LoadDebt(.RowID)
        End With
        m.Dispose()
        _FormLoading = False

    End Sub

    Private Sub LoadDebt(ByVal _SessionID As String)
        Dim _dtG As DataTable
        Dim _RowCount As Integer = dgvDetail.RowCount
        _dtG = New DataTable
        _dtG = Data.JS_fReturnDataTable("CB_spPRVoucherDetail_DEBT", New String() {"@TransID", "@SessionID"}, New Object() {TransID, _SessionID}, True)
        ' With MissingSchemaAction.Ignore, columns absent from _detailTable are dropped;
        ' preserveChanges keeps pending edits on matching rows.
        _detailTable.Merge(_dtG, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable
        VatGrid.DataSource = _detailTable
        ' Every grid row is recalculated, including rows that were already present before the
        ' merge.
        For i As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            AmtCalc("BaseAmt", i)
            _IsCalculating = False
        Next

        ' Header totals are copied only while the header amount is 0, so an amount already entered
        ' is kept.
        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            ' Setting OrglAmt after BaseAmt raises nudOrglAmt_ValueChanged, which (when Status is
            ' above 1) replaces the summed base amount with the converted one.
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If

        LockCell()
    End Sub

    Private Sub btnDPR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDPR.Click
        ' BefDetail must return True before the DR picker opens.
        If Not BefDetail() Then Exit Sub

        Dim f As CB_frmReceiptVoucherDR = New CB_frmReceiptVoucherDR
        With f
            .TransID = "DR"
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrglID = cmbOrglID.Text

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim _dr As DataRow = .RowSelected
                ' Header fields are filled only when a row was selected; JS_fIsNull turns null
                ' columns into "".
                If Not _dr Is Nothing Then
                    txtVoucherNumber.Text = JS_fIsNull(_dr("VoucherNumber"), "")
                    txtPayer.Text = JS_fIsNull(_dr("Payer"), "")
                    cmbPRTypeID.Text = JS_fIsNull(_dr("PRTypeID"), "")
                End If
                ' LoadDR still runs on OK when no row was selected.
                LoadDR(.RowID)
            End If
        End With
    End Sub

    Private Sub LoadDR(ByVal _SessionID As String)
        Dim _dtG As DataTable = New DataTable
        _dtG = Data.JS_fReturnDataTable("CB_spPRVoucherDetail_PRQ", New String() {"@SessionID"}, New Object() {_SessionID}, True)

        _detailTable.Merge(_dtG, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable
        VatGrid.DataSource = _detailTable

        For i As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            ' Rows loaded here are recalculated from OrglAmt, unlike the debt and barcode paths,
            ' which use BaseAmt.
            AmtCalc("OrglAmt", i)
            _IsCalculating = False
        Next

        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If
        LockCell()
    End Sub

    Private Sub btnBal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBal.Click
        Dim frm As New CB_frmCashBal
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBC.Click
        Dim frm As New ALL.JS_frmBarcodeRead
        With frm
            .TransID = "DR"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The scanned EntryID is passed to LoadBC as the DPR identifier.
                LoadBC(.EntryID)
            End If
        End With
        frm.Dispose()
    End Sub

    Private Sub LoadBC(ByVal _DPRID As String)
        Dim _dtG As DataTable = New DataTable
        ' Only the DPR identifier is sent to the stored procedure; TransID is not.
        _dtG = Data.JS_fReturnDataTable("CB_spPRVoucherDetail_BC", New String() {"@DPRID"}, New Object() {_DPRID}, True)

        _detailTable.Merge(_dtG, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable
        VatGrid.DataSource = _detailTable

        For i As Integer = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            AmtCalc("BaseAmt", i)
            _IsCalculating = False
        Next

        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If
        LockCell()
    End Sub

End Class
