' Handles the header lookups and detail-import buttons of a payment voucher form. Header combos
' fill their name boxes, and once Status is above 1 the chosen currency drives the exchange rate,
' which in turn drives the base amount. Three import paths (debt balances, DP selection and
' barcode) follow the same order: open a dialog, fetch rows by the id it returns, and merge them
' into the shared _detailTable that both dgvDetail and VatGrid display. Each path then
' recalculates every row with _IsCalculating raised, fills the header totals only while the
' original amount is zero, and ends with LockCell.
Imports Cyvotor.Libs

Partial Public Class CB_frmPaymentVoucher
    Inherits Cyvotor.Libs.JS_Form

#Region "FR"

    Private Sub btnRate_Click(sender As System.Object, e As System.EventArgs) Handles btnRate.Click
        ' Rates are refreshed only when Status is above 1, and the base currency always gets rate
        ' 1.
        If Status <= 1 Then Exit Sub
        If cmbOrglID.Text = _apSetup.BaseID Then
            nudOrglRate.Value = 1
            Exit Sub
        End If
        Dim _CB As New CashBal
        With _CB
            .MRowID = lblMRowID.Text
            .AccountID = cmbCashAcctID.Text
            .OrglID = cmbOrglID.Text
            .iData = nudiData.Value
            ' A rate is looked up from CashBal for this voucher's cash account, currency and
            ' iData. A result below 1, such as 0, falls back to the currency's ToDayRate column.
            nudOrglRate.Value = .RateGet
            If nudOrglRate.Value < 1 Then nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        End With
    End Sub
#End Region

#Region "Cells"
    Private Sub cmbPRTypeID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPRTypeID.SelectedIndexChanged
        txtPRTypeName.Text = cmbPRTypeID.ColValue(1)
        ' The name box is always refreshed, but the memo is overwritten only when Status is 2, so
        ' other states keep the stored memo.
        If Not Status = 2 Then Exit Sub
        txtMemoVN.Text = txtPRTypeName.Text
    End Sub

    Private Sub cmbObjectID_DataChanged(sender As Object, e As System.EventArgs) Handles cmbObjectID.DataChanged
        ' Reloads the grid's ObjectID combo column when the header object list changes. Nothing
        ' happens if the column is absent or is not a JS_GridColComboEx.
        If Not dgvDetail.Columns.Contains("ObjectID") Then Exit Sub
        If Not TypeOf dgvDetail.Columns("ObjectID") Is Libs.JS_GridColComboEx Then Exit Sub
        Dim _C As Libs.JS_GridColComboEx = dgvDetail.Columns("ObjectID")
        _C.ReLoad()
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtObjectName.Text = cmbObjectID.ColValue(1)
        ' As with the memo, the payer follows the object name only when Status is 2.
        If Not Status = 2 Then Exit Sub
        txtPayer.Text = txtObjectName.Text
    End Sub

    Private Sub cmbCashAcctID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCashAcctID.SelectedIndexChanged
        ' Setting the currency text from the cash account's OrglID can raise
        ' cmbOrglID_SelectedIndexChanged, which resets the rate.
        cmbOrglID.Text = cmbCashAcctID.ColValue("OrglID")

    End Sub

    Private Sub nudiData_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudiData.ValueChanged
        ' A negative value is pushed to 1, not 0, and that assignment re-enters this handler,
        ' which then passes the check.
        If nudiData.Value < 0 Then nudiData.Value = 1
        ' This handler and the next two map a numeric code to display text through the system list
        ' named by the first argument.
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub

    Private Sub nudiApp_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = Funs.JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub

    Private Sub nudiStatus_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudiStatus.ValueChanged
        txtiStatusName.Text = Funs.JS_fSystemListGet("iPVStatus", nudiStatus.Value.ToString)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' The rate starts from ToDayRate. For the base currency it is then forced to 1 and the
        ' manual rate controls are disabled.
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
        If cmbOrglID.Text = _apSetup.BaseID Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
            btnRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
            btnRate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by the amount and the rate, so a change to either recomputes the base amount from
    ''' currency, amount and rate.
    ''' </summary>
    Private Sub nudOrglAmt_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudOrglAmt.ValueChanged, nudOrglRate.ValueChanged
        If Status <= 1 Then Exit Sub
        nudBaseAmt.Value = Funs.JS_fOrgl2Base(cmbOrglID.Text, nudOrglAmt.Value, nudOrglRate.Value)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' Applying the profile's iData also raises nudiData_ValueChanged, which refreshes
        ' txtiDataName.
        nudiData.Value = cmbProfileID.ColValue("iData")
    End Sub

#End Region

#Region "Button"
#Region "Debt"
    Private Sub btnDebt_Click(sender As Object, e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading blocks re-entry while the dialog is open, and the click stops when
        ' JS_fErrorPro flags cmbObjectID for the current Status.
        If _FormLoading Then Exit Sub
        If Funs.JS_fErrorPro(cmbObjectID, Status) Then Exit Sub
        _FormLoading = True
        Dim _frm As New ALL.AL_frmDebtBalList
        With _frm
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

            ' The dialog's RowID is passed on as the session id that keys the rows fetched in
            ' LoadDebt.
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadDebt(.RowID)
            End If
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub

    Private Sub LoadDebt(ByVal _SessionID As String)
        Dim _dt As New DataTable
        _dt = Libs.Data.JS_fReturnDataTable("CB_spPRVoucherDetail_DEBT",
                                                    {"@TransID", "@SessionID"},
                                                    {TransID, _SessionID}, True)
        ' Merge with preserveChanges True keeps local edits on rows whose keys match, and
        ' MissingSchemaAction.Ignore drops incoming columns that _detailTable lacks.
        _detailTable.Merge(_dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable

        VatGrid.DataSource = _detailTable

        ' Each row is recalculated from its BaseAmt, with _IsCalculating set only for the duration
        ' of that call.
        For _i = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            AmtCalc("BaseAmt", _i)
            _IsCalculating = False
        Next

        ' Header totals are filled from the grid summaries only while the original amount is zero,
        ' so an amount already entered is kept.
        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If

        LockCell()
    End Sub
#End Region

#Region "Button Bal"
    Private Sub btnBal_Click(sender As System.Object, e As System.EventArgs) Handles btnBal.Click
        Dim _frm As New CB_frmCashBal
        ' Shows the cash balance dialog modally, with no owner form set.
        _frm.ShowDialog()
        _frm.Dispose()
    End Sub
#End Region

#Region "Button DPR"
    Private Sub btnDPR_Click(sender As System.Object, e As System.EventArgs) Handles btnDPR.Click
        ' Nothing opens unless BefDetail succeeds.
        If Not BefDetail() Then Exit Sub
        Dim _frm As New CB_frmPaymentVoucherDP
        With _frm
            .TransID = "DP"
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrglID = cmbOrglID.Text
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim _row As DataRow = .RowSelected
                If Not _row Is Nothing Then
                    ' Voucher number, payer and PR type are copied from the chosen row, with nulls
                    ' becoming empty text, before its details are loaded.
                    txtVoucherNumber.Text = Funs.JS_fIsNull((_row("VoucherNumber")), "")
                    txtPayer.Text = Funs.JS_fIsNull((_row("Payer")), "")
                    cmbPRTypeID.Text = Funs.JS_fIsNull((_row("PRTypeID")), "")
                End If
                LoadDP(.RowID)
            End If
        End With
        _frm.Dispose()
    End Sub

    Private Sub LoadDP(ByVal _SessionID As String)
        Dim _dt As New DataTable


        ' Same merge, recalculate and total sequence as LoadDebt, but the rows are keyed only by
        ' the session id.
        _dt = Libs.Data.JS_fReturnDataTable("CB_spPRVoucherDetail_PRQ", {"@SessionID"}, {_SessionID}, True)
        _detailTable.Merge(_dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable

        VatGrid.DataSource = _detailTable
        For _i = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            AmtCalc("BaseAmt", _i)
            _IsCalculating = False
        Next

        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If

        LockCell()
    End Sub
#End Region

#Region "Button BC"
    Private Sub btnBC_Click(sender As System.Object, e As System.EventArgs) Handles btnBC.Click
        Dim _Frm As New ALL.JS_frmBarcodeRead
        With _Frm
            .TransID = "DP"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then _
                LoadBC(_Frm.EntryID)
        End With
        _Frm.Dispose()
    End Sub

    Private Sub LoadBC(ByVal _DPRID As String)
        Dim _dt As New DataTable
        _dt = Libs.Data.JS_fReturnDataTable( _
                                                        "CB_spPRVoucherDetail_BC",
                                                        {"@DPRID"}, {_DPRID}, True)
        _detailTable.Merge(_dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailTable
        VatGrid.DataSource = _detailTable
        For _i = 0 To dgvDetail.RowCount - 1
            _IsCalculating = True
            ' Barcode rows are recalculated from OrglAmt2 through Amt2Calc instead of from
            ' BaseAmt.
            Amt2Calc("OrglAmt2", _i)
            _IsCalculating = False
        Next
        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If
        LockCell()
    End Sub
#End Region

#End Region
End Class
