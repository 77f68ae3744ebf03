' Handles events on a journal entry form's detail grid, VAT grid and lookup combos, and loads
' detail lines from debt, payroll or import dialogs through stored procedures. Most editing
' handlers act only when Status is above 1, and they share the form's _dtDetail table, which backs
' dgvDetail. _FormLoading stops a second dialog from opening while one is showing. _IsCalculating
' stops VATCalc from being re-entered. Debt lines are merged into the existing table, while
' payroll and import results replace it.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs
Partial Public Class GJ_frmJournalEntry
    Inherits Cyvotor.Libs.JS_Form

#Region "Detail-Grid Details Event"
    ''' <summary>
    ''' Click and Enter both seed the first row of an empty grid, and only after BefDetail accepts
    ''' the header. The RowCount check stops either event from adding a second row.
    ''' </summary>
    Private Sub dgvDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Click
        If Status <= 1 Then Return
        If dgvDetail.RowCount >= 1 Then Return
        If Not BefDetail() Then Return
        DataAddRowD()
    End Sub
    Private Sub dgvDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetail.Enter
        If Status <= 1 Then Return
        If dgvDetail.RowCount >= 1 Then Return
        If Not BefDetail() Then Return
        DataAddRowD()
    End Sub
    Private Sub dgvDetail_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.RowEnter
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        With dgvDetail
            ' A new row with both sides at zero is filled with the amount that balances the
            ' voucher. For example, debit total 500 and credit total 300 set Credit to 200. Equal
            ' totals take the first branch and write a Credit of 0.
            If (.Item("Debit", e.RowIndex).Value = 0 AndAlso .Item("Credit", e.RowIndex).Value = 0) Then
                If dgvDetail.SummaryGet("Debit") >= dgvDetail.SummaryGet("Credit") Then
                    .Item("Credit", e.RowIndex).Value = dgvDetail.SummaryGet("Debit") - dgvDetail.SummaryGet("Credit")
                Else
                    .Item("Debit", e.RowIndex).Value = dgvDetail.SummaryGet("Credit") - dgvDetail.SummaryGet("Debit")
                End If
            End If
            ' Row 0 has no row above it to copy OffsetID from.
            If e.RowIndex = 0 Then Exit Sub
            ' The empty branch lets execution continue only when OffsetID is DBNull or an empty
            ' string; an OffsetID the user entered is kept.
            If (.Item("OffsetID", e.RowIndex).Value Is DBNull.Value OrElse "".Equals(.Item("OffsetID", e.RowIndex).Value)) Then
            Else
                Exit Sub
            End If
            ' Carries the offset account down from the previous line.
            .Item("OffsetID", e.RowIndex).Value = .Item("OffsetID", e.RowIndex - 1).Value
        End With
    End Sub
#End Region

#Region "Detail-VAT"
    Private Sub dgvVAT_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvVAT.CellValueChanged
        ' Column index below 0 means a header cell changed, not data.
        If (e.ColumnIndex < 0) Then Return
        If Status <= 1 Then Return
        With dgvVAT
            If .CurrentCell Is Nothing Then Return
            Dim _colName As String = .Columns(e.ColumnIndex).Name
            Select Case _colName
                ' Copies the dependent fields from the combo's selected source row. A
                ' SelectedIndex below 0 means there is no matching entry, so nothing is copied.
                Case "VATID", "InvObjectID"
                    Dim _colComboEx As JS_GridColComboEx = CType(.Columns(e.ColumnIndex), JS_GridColComboEx)
                    If _colComboEx.SelectedIndex < 0 Then Exit Select
                    Select Case _colName
                        Case "VATID"
                            .Item("VATAcctID", e.RowIndex).Value = _colComboEx.ColValue("VATAcctID")
                        Case "InvObjectID"
                            .Item("InvName", e.RowIndex).Value = _colComboEx.ColValue("ObjectName")
                            .Item("InvAddress", e.RowIndex).Value = _colComboEx.ColValue("Address")
                            .Item("TaxCode", e.RowIndex).Value = _colComboEx.ColValue("TaxCode")
                            .Item("InvForm", e.RowIndex).Value = _colComboEx.ColValue("InvForm")
                            .Item("InvCode", e.RowIndex).Value = _colComboEx.ColValue("InvCode")
                            .Item("InvSeri", e.RowIndex).Value = _colComboEx.ColValue("InvSeri")
                    End Select

            End Select
            ' VATCalc can write cells of this grid, which raises this event again. The flag turns
            ' those nested events into no-ops instead of recursing.
            Select Case _colName
                Case "VATID", "BaseAmtBefVAT", "BaseAmtVAT"
                    If _IsCalculating Then Return
                    _IsCalculating = True
                    VATCalc(_colName, e.RowIndex)
                    _IsCalculating = False
            End Select
        End With
    End Sub
    Private Sub dgvVAT_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvVAT.CellValidated
        If (Status <= 1) Then Return
        With dgvVAT
            ' Acts only on the last row, and appends a row only when that row's VATID is DBNull or
            ' empty.
            If e.RowIndex < .RowCount - 1 Then Exit Sub
            If Not (.Item("VATID", e.RowIndex).Value Is DBNull.Value OrElse .Item("VATID", e.RowIndex).Value = "") Then Exit Sub
            DataAddRowV()
        End With
    End Sub
    Private Sub dgvVAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvVAT.Click
        If (Status <= 1) Then Return
        If dgvVAT.RowCount >= 1 Then Return
        If Not BefDetail() Then Return
        DataAddRowV()
    End Sub
    Private Sub dgvVAT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvVAT.Enter
        If (Status <= 1) Then Return
        If dgvVAT.RowCount >= 1 Then Return
        If Not BefDetail() Then Return
        DataAddRowV()
    End Sub
#End Region

#Region "Detail-Grid Data Change"
    Private Sub cmbObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.DataChanged
        ' The column may be missing or of another type, depending on the grid layout, so the
        ' reload is skipped then.
        If Not dgvDetail.Columns.Contains("ObjectID") Then Exit Sub
        If Not TypeOf dgvDetail.Columns("ObjectID") Is JS_GridColComboEx Then Exit Sub
        Dim _colCombo As JS_GridColComboEx = CType(dgvDetail.Columns("ObjectID"), JS_GridColComboEx)
        _colCombo.ReLoad()
    End Sub
#End Region

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' Column 1 of the selected combo row fills the read-only name box; the other combos below
        ' follow the same pattern.
        txtObjectName.Text = cmbObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
    End Sub
    Private Sub cmbiData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbiData.SelectedIndexChanged
        ' With no selection, the data combo falls back to value 1 before its name is read.
        If cmbiData.SelectedIndex < 0 Then cmbiData.SelectedValue = 1
        txtiDataName.Text = cmbiData.ColValue(1)
    End Sub
    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub
    Private Sub cmbiStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbiStatus.SelectedIndexChanged
        txtiStatusName.Text = cmbiStatus.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' While editing, choosing a profile also sets the data selection from the profile's iData
        ' column.
        cmbiData.Text = cmbProfileID.ColValue("iData")
    End Sub


#Region "Detail-Debt"
    Private Sub btnDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebt.Click
        ' _FormLoading is true while the debt dialog is open, so repeated clicks do nothing.
        ' JS_fErrorPro checking the object combo decides whether the dialog opens at all.
        If _FormLoading Then Exit Sub
        If JS_fErrorPro(cmbObjectID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New ALL.AL_frmDebtBalList
        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            .ObjectID = cmbObjectID.Text
            .CBDate = cldDocumentDate.Value
            .Memo = txtMemoVN.Text
            .DebtAcctID = "%"
            .iData = cmbiData.Text
            .Is1Row = False
            ' The dialog's RowID is passed on as the session ID that identifies the selected debt
            ' rows.
            If .ShowDialog(Me) = DialogResult.OK Then LoadDebt(.RowID)
        End With
        _frm.Dispose()
        _FormLoading = False
    End Sub
    Private Sub LoadDebt(ByVal _SessionID As String)
        Dim _row As Integer = dgvDetail.RowCount
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable("GJ_spJournalEntryDetail_DEBT", _
           New String() {"@SessionID"}, _
           New Object() {_SessionID}, True)
        ' Merge adds the procedure's rows to the lines already entered. preserveChanges True keeps
        ' current values on key matches, and columns unknown to _dtDetail are dropped.
        _dtDetail.Merge(_dt, True, MissingSchemaAction.Ignore)
        ' Clearing DataSource before reassigning the same table forces the grid to rebind and show
        ' the merged rows.
        dgvDetail.DataSource = Nothing
        dgvDetail.DataSource = _dtDetail
    End Sub
#End Region

#Region "Detail-HRM"
    Private Sub btnHRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHRM.Click
        If _FormLoading Then Exit Sub
        ' Payroll lines are per branch, so the branch combo must pass JS_fErrorPro before the
        ' dialog opens.
        If JS_fErrorPro(cmbBranchID, Status, "") Then Exit Sub
        _FormLoading = True
        Dim _frm As New GJ_frmJournalEntry_HRM
        With _frm
            .TransID = TransID
            .MenuAllow = MenuAllow
            .BranchID = cmbBranchID.Text
            If _frm.ShowDialog(Me) = DialogResult.OK Then LoadHRM(.PeriodID)
        End With
        _FormLoading = False
    End Sub
    Private Sub LoadHRM(ByVal _PeriodID As String)
        ' Unlike the debt path, this replaces the whole detail table with the period's payroll
        ' lines.
        _dtDetail = JS_fReturnDataTable("GJ_spJournalEntryDetail_HRM",
            New String() {"@PeriodID", "@BranchID"},
            New Object() {_PeriodID, cmbBranchID.Text}, True)
        dgvDetail.DataSource = _dtDetail
        ' Marks the voucher's lines as coming from the HRM source.
        _SystemID = "HRM"
    End Sub
#End Region

#Region "Detail-Import"
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Using disposes the import dialog on every exit path, including the early Exit Sub on
        ' cancel.
        Using _frmImport As New Libs.JS_frmImport(MenuID)
        If _frmImport.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The import writes its result under JS_OutputName, and the procedure reads it back to
        ' rebuild the detail table from scratch.
        _dtDetail = JS_fReturnDataTable("GJ_spJournalEntryDetail_Imp", _
                   New String() {"@OutputName"}, _
                   New Object() {JS_OutputName}, True)
        dgvDetail.DataSource = _dtDetail
        End Using
    End Sub
#End Region
End Class
