Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs

Partial Public Class CB_frmReceiptRequest
    Inherits JS_Form

#Region " - Grid "
    ''' <summary>
    ''' Sets up the main request list. The row filters are built here once, so later searches
    ''' through Find use these conditions together with the user's own where clauses.
    ''' </summary>
    Private Sub Grid()
        Dim Col As New JS_GridCol("DR", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = True
            .IsUseAdvMenu = True
            .IsUseSearchBar = True
            .IsUseSummaryBar = True
            .ReadOnly = True
            .CreatePanel()
            ' OpenListID picks the SQLNoRow condition. '01' compares DocumentDate with today, '02'
            ' compares PeriodID with the setup period, and any other value falls to the DocumentID
            ' condition.
            Select Case _apSetup.OpenListID
                Case "01" : .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                ' Single quotes inside the value are doubled, so the period ID cannot end the SQL
                ' literal early. The same is done for MenuID and the user ID below.
                Case "02" : .SQLNoRow = "(G.PeriodID='" & CStr(_apSetup.PeriodID).Replace("'", "''") & "')"
                Case Else : .SQLNoRow = "(G.DocumentID='')"
            End Select
            ' The list always keeps to rows whose TransID equals this menu's ID. With iPri above 1
            ' it is further narrowed to entries created by the current user.
            .SQLException = "(G.TransID='" & CStr(MenuID).Replace("'", "''") & "')"
            If iPri > 1 Then .SQLException &= " AND (G.CreatorID='" & CStr(JS_UserID).Replace("'", "''") & "')"
        End With
    End Sub

    ''' <summary>
    ''' The detail grid stays editable, and Enter moves to the next cell. Its combo columns are
    ''' filled from the shared lists, so edited lines can only pick listed codes.
    ''' </summary>
    Private Sub GridDetail()
        Dim Col As New JS_GridCol("DRD", dgvDetail)
        With dgvDetail
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
        ' The VAT column lists only codes with IsAftVAT = 0 and IsOutput = 1.
        ComboCF.JS_sCFVATList(dgvDetail.Columns("VATID"), "(IsAftVAT=0) AND (IsOutput=1)", True)
        ComboCF.JS_sCFJobList(dgvDetail.Columns("JobID"), "", True)
        ComboCF.JS_sCFCostList(dgvDetail.Columns("CostID"), "", True)
        ComboCF.JS_sCFACode1List(dgvDetail.Columns("ACode1ID"))
        ComboCF.JS_sCFACode2List(dgvDetail.Columns("ACode2ID"))
        ComboCF.JS_sCFACode3List(dgvDetail.Columns("ACode3ID"))
        ComboCF.JS_sCFACode4List(dgvDetail.Columns("ACode4ID"))
        ComboCF.JS_sCFACode5List(dgvDetail.Columns("ACode5ID"))
    End Sub

    ''' <summary>
    ''' The VAT grid is set up like the detail grid. LoadDetail and LoadDebt later give both grids
    ''' the same table, so this grid shows the same lines with their VAT columns.
    ''' </summary>
    Private Sub GridVAT()
        Dim Col As New JS_GridCol("DRV", dgvVAT)
        With dgvVAT
            .AutoGenerateColumns = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .EnterMode = JS_Grid.EnterModeValue.MoveNext
            .CreatePanel()
        End With
    End Sub
#End Region

#Region " - Bind "
    ''' <summary>
    ''' Every header control is bound to the Bindings source. Moving its position therefore rewrites
    ''' them all, and the change to lblMRowID triggers lblMRowID_TextChanged, which reloads entry
    ''' state and detail.
    ''' </summary>
    Private Sub Bind()
        lblStampID.DataBindings.Add(New Binding("Text", Bindings, "StampID", True))
        txtDocumentID.DataBindings.Add(New Binding("Text", Bindings, "DocumentID", True))
        cldDocumentDate.DataBindings.Add(New Binding("Value", Bindings, "DocumentDate", True))
        cldRequestDate.DataBindings.Add(New Binding("Value", Bindings, "RequestDate", True))
        txtMemoVN.DataBindings.Add(New Binding("Text", Bindings, "MemoVN", True))
        txtMemoEG.DataBindings.Add(New Binding("Text", Bindings, "MemoEG", True))
        txtPayer.DataBindings.Add(New Binding("Text", Bindings, "Payer", True))
        cmbProfileID.DataBindings.Add(New Binding("Text", Bindings, "ProfileID", True))
        cmbBranchID.DataBindings.Add(New Binding("Text", Bindings, "BranchID", True))
        cmbObjectID.DataBindings.Add(New Binding("Text", Bindings, "ObjectID", True))
        cmbPRTypeID.DataBindings.Add(New Binding("Text", Bindings, "PRTypeID", True))
        cmbiApp.DataBindings.Add(New Binding("Text", Bindings, "iApp", True))
        cmbiStatus.DataBindings.Add(New Binding("Text", Bindings, "iStatus", True))
        cmbOrglID.DataBindings.Add(New Binding("Text", Bindings, "OrglID", True))
        nudOrglRate.DataBindings.Add(New Binding("Value", Bindings, "OrglRate", True))
        nudOrglAmt.DataBindings.Add(New Binding("Value", Bindings, "OrglAmt", True))
        nudBaseAmt.DataBindings.Add(New Binding("Value", Bindings, "BaseAmt", True))
        txtVoucherNumber.DataBindings.Add(New Binding("Text", Bindings, "VoucherNumber", True))
        chkIsLocked.DataBindings.Add(New Binding("Checked", Bindings, "IsLocked", True))
        lblMRowID.DataBindings.Add(New Binding("Text", Bindings, "MRowID", True))
    End Sub

    ''' <summary>
    ''' Action bar status 1 is used when the list has rows and 0 when it is empty. Find and Del call
    ''' this after the row set changes.
    ''' </summary>
    Private Sub LockEdit()
        If Bindings.Count > 0 Then
            JS_ActionBar1.Status = 1
        Else
            JS_ActionBar1.Status = 0
        End If
    End Sub
#End Region

#Region " - Header "
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' The payer follows the selected object only while adding.
        If Status <> 2 Then Exit Sub
        txtPayer.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        ' A picked currency brings its rate of the day (CFF), the base currency its fixed rate 1, as on the cash vouchers.
        If Status <= 1 Then Exit Sub
        ' A currency with no rate for the day yields 0 through the null fallback.
        nudOrglRate.Value = JS_fIsNull(cmbOrglID.ColValue("ToDayRate"), 0)
        If cmbOrglID.Text.Equals(_apSetup.BaseID) Then nudOrglRate.Value = 1
        ' Rate entry is disabled for the base currency, so its forced rate of 1 cannot be changed.
        nudOrglRate.Enabled = Not cmbOrglID.Text.Equals(_apSetup.BaseID)
    End Sub

    ''' <summary>
    ''' This handler serves both the rate box and the amount box, so changing either one recomputes
    ''' the base amount. While Status is 1 or below, values arriving through binding leave the
    ''' stored base amount untouched.
    ''' </summary>
    Private Sub nudOrglRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged, nudOrglAmt.ValueChanged
        If Status <= 1 Then Exit Sub
        nudBaseAmt.Value = JS_fOrgl2Base(cmbOrglID.Text, nudOrglAmt.Value, nudOrglRate.Value)
    End Sub

    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading blocks a second dialog while one is open, and it is cleared only after the
        ' dialog is disposed.
        If _FormLoading Then Exit Sub
        ' The debt list needs an object. If JS_fErrorPro flags the object combo, nothing opens.
        If JS_fErrorPro(cmbObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .CBDate = cldDocumentDate.Value
            .DebtAcctID = "%"
            .iData = 1
            .Memo = txtMemoVN.Text
            ' Is1Row False allows several debts to be picked. On OK, the dialog's RowID becomes
            ' the session ID passed to LoadDebt.
            .Is1Row = False
            If .ShowDialog(Me) = DialogResult.OK Then LoadDebt(.RowID)
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub

    Private Sub LoadDebt(ByVal _SessionID As String)
        ' Debt lines for this transaction and session are read and merged into the current detail
        ' table rather than replacing it. With preserveChanges True, lines already edited keep
        ' their values, and extra result columns are ignored.
        Dim _dt As DataTable = Data.JS_fReturnDataTable("CB_spPRRequestDetail_DEBT", New String() {"@TransID", "@SessionID"}, New Object() {TransID, _SessionID}, True)
        _detailDataTable.Merge(_dt, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _detailDataTable
        dgvVAT.DataSource = _detailDataTable
        ' The header amounts are filled from the merged line totals only while the original amount
        ' is still 0, so amounts entered by hand are kept.
        If nudOrglAmt.Value = 0 Then
            nudBaseAmt.Value = dgvDetail.SummaryGet("BaseAmt")
            nudOrglAmt.Value = dgvDetail.SummaryGet("OrglAmt")
        End If
        ' Locks are applied again because the merged lines may include ones with a CB amount.
        LockCell()
    End Sub
#End Region

#Region " - Detail "
    Private Sub dgvDetail_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellClick
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If _FormLoading Then Exit Sub
        ' Only a click on RefID opens the single-debt picker. A tag of "T" marks a line that
        ' LockCell locked.
        If dgvDetail.Columns(e.ColumnIndex).Name <> "RefID" Then Exit Sub
        If JS_fIsNull(dgvDetail.Item("RefID", e.RowIndex).Tag, "").Equals("T") Then Exit Sub
        If JS_fIsNull(cmbObjectID.Text, "").Equals("") Then Exit Sub
        _FormLoading = True
        Dim _frm As New AL_frmDebtBalList
        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .DebtAcctID = "%"
            .CBDate = cldDocumentDate.Value
            .iData = 1
            .Memo = txtMemoVN.Text
            .Is1Row = True
            If .ShowDialog(Me) = DialogResult.OK AndAlso .RowSelected IsNot Nothing Then
                Dim _r As DataRow = .RowSelected
                dgvDetail.Item("DebtID", e.RowIndex).Value = _r.Item("DebtID")
                dgvDetail.Item("RefID", e.RowIndex).Value = _r.Item("DocumentID")
                dgvDetail.Item("OrglID", e.RowIndex).Value = _r.Item("OrglID")
                ' _IsCalculating makes CellValueChanged skip its own recalculation while the
                ' picked values are written, and AmtCalc then totals the line once.
                _IsCalculating = True
                dgvDetail.Item("OrglRate", e.RowIndex).Value = _r.Item("OrglRate")
                ' Balances are copied only when the base balance is non-zero, and both are taken
                ' as absolute values. For example, an original balance of -150 becomes 150.
                If _r.Item("BaseBal") <> 0 Then
                    dgvDetail.Item("OrglAmt1", e.RowIndex).Value = Math.Abs(_r.Item("OrglBal"))
                    dgvDetail.Item("BaseAmt1", e.RowIndex).Value = Math.Abs(_r.Item("BaseBal"))
                End If
                AmtCalc(e.RowIndex)
                _IsCalculating = False
            End If
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub

    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        ' Changes made while there is no current cell, such as those during a rebind, are ignored.
        If dgvDetail.CurrentCell Is Nothing Then Exit Sub
        Dim _colName As String = dgvDetail.Columns(e.ColumnIndex).Name
        Select Case _colName
            Case "OrglRate", "OrglAmt1", "BaseAmt1", "OrglAmt2", "BaseAmt2", "VATID"
                ' The calculations write other cells, which raise this event again.
                If _IsCalculating Then Exit Sub
                _IsCalculating = True
                ' Finally resets the flag even if a calculation throws. Without it, every later
                ' edit on the grid would be skipped.
                Try
                ' Each edited amount, rate or VAT column goes to its own helper, and the line
                ' totals are then rebuilt from the results.
                Select Case _colName
                    Case "OrglRate", "OrglAmt1" : OrglAmt1(_colName, e.RowIndex)
                    Case "BaseAmt1" : BaseAmt1(_colName, e.RowIndex)
                    Case "OrglAmt2" : OrglAmt2(_colName, e.RowIndex)
                    Case "BaseAmt2" : BaseAmt2(_colName, e.RowIndex)
                    Case "VATID" : VATCalc(_colName, e.RowIndex)
                End Select
                AmtCalc(e.RowIndex)
                Finally
                    _IsCalculating = False
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The line totals: OrglAmt = OrglAmt1 + OrglAmt2, BaseAmt = BaseAmt1 + BaseAmt2.
    ''' </summary>
    Private Sub AmtCalc(ByVal _iRow As Integer)
        ' The totals are written through the grid cells. OrglAmt and BaseAmt are not among the
        ' watched columns, so these writes do not recurse. For example, 100 + 10 gives 110.
        With dgvDetail
            .Item("OrglAmt", _iRow).Value = .Item("OrglAmt1", _iRow).Value + .Item("OrglAmt2", _iRow).Value
            .Item("BaseAmt", _iRow).Value = .Item("BaseAmt1", _iRow).Value + .Item("BaseAmt2", _iRow).Value
        End With
    End Sub

    Private Sub dgvDetail_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.CellValidated
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' A new line is added only from the last line, once it has an amount.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            ' A last line whose BaseAmt1 is still 0 does not spawn another empty line.
            If .Item("BaseAmt1", e.RowIndex).Value <= 0 Then Exit Sub
            DataAddRow()
        End With
    End Sub

    Private Sub dgvDetail_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDetail.RowEnter
        If Status <= 1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        With dgvDetail
            ' Summary runs first so that SummaryGet reflects the current lines before the
            ' remaining amount is worked out.
            .Summary()
            ' An empty line is prefilled with what remains of the header amount, never below zero.
            If .Item("BaseAmt1", e.RowIndex).Value > 0 Then Exit Sub
            ' For example, a header of 1,000 with lines totalling 700 prefills 300. Lines
            ' totalling 1,200 give -200, which becomes 0.
            Dim _BaseAmt1 As Decimal = nudBaseAmt.Value - .SummaryGet("BaseAmt")
            If _BaseAmt1 < 0 Then _BaseAmt1 = 0
            _IsCalculating = True
            .Item("BaseAmt1", e.RowIndex).Value = _BaseAmt1
            ' The prefilled base amount goes through the same helper as a typed BaseAmt1, so the
            ' line's other amounts follow from it.
            BaseAmt1("BaseAmt1", e.RowIndex)
            AmtCalc(e.RowIndex)
            _IsCalculating = False
        End With
    End Sub

    ''' <summary>
    ''' Click and Enter both create the first line of an empty grid, but only after BefDetail has
    ''' accepted the header.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub

    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Exit Sub
        If dgvDetail.RowCount >= 1 Then Exit Sub
        If Not BefDetail() Then Exit Sub
        DataAddRow()
    End Sub
#End Region

End Class
