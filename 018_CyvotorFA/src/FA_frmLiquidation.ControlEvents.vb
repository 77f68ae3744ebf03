' Handles user edits on a liquidation entry form. Grid cell changes are routed to amount, discount
' or VAT recalculation, and lookup combo selections copy related values (names, payment terms,
' invoice details, currency rate, profile defaults) into other controls. Most handlers stop early
' while Status is 1 or less, so they push values into other controls only when Status is above 1.
' A shared _IsCalculating flag keeps recalculations that write into the grid from re-entering the
' cell-change handler. The FAB button opens a selection dialog and merges the chosen detail rows
' into _dtD, the table behind the grid.
Partial Public Class FA_frmLiquidation
    Inherits Libs.JS_Form

#Region "Declares"
#End Region
#Region "Private Subs"
#Region "VATCalc"
    ''' <summary>
    ''' Recomputes the VAT columns of one row. For VATID, the VAT base is BaseAmtBefDisc minus
    ''' BaseAmtDisc; for example, 1000 − 100 passes 900 to JS_VATCalc, whose results fill the three
    ''' Base VAT columns. For BaseAmtVAT, the typed VAT is simply added to BaseAmtBefVAT. Either
    ''' way, the original-currency columns are then rebuilt from the base ones.
    ''' </summary>
    Private Sub VATCalc(ByVal _ColName As String, ByVal _iRow As Integer)
        With dgvDetail
            Select Case _ColName
                Case "VATID" 'Tinh GTGT
                    Dim VATCalc As New Libs.JS_VATCalc
                    VATCalc.VATID = Libs.Funs.JS_fIsNull(.Item("VATID", _iRow).Value, "")
                    VATCalc.AmtCalcVAT = .Item("BaseAmtBefDisc", _iRow).Value - .Item("BaseAmtDisc", _iRow).Value
                    VATCalc.IsOrgl = False
                    VATCalc.Calc()
                    .Item("BaseAmtBefVAT", _iRow).Value = VATCalc.AmtBefVAT
                    .Item("BaseAmtVAT", _iRow).Value = VATCalc.AmtVAT
                    .Item("BaseAmtAftVAT", _iRow).Value = VATCalc.AmtAftVAT
                Case "BaseAmtVAT"
                    .Item("BaseAmtAftVAT", _iRow).Value = .Item("BaseAmtBefVAT", _iRow).Value + .Item("BaseAmtVAT", _iRow).Value
            End Select
            ' Conversion uses the currency in cmbOrglID and the rate in nudOrglRate. OrglAmtAftVAT
            ' is the sum of the two converted values rather than a separate conversion of
            ' BaseAmtAftVAT.
            .Item("OrglAmtBefVAT", _iRow).Value = Libs.Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtBefVAT", _iRow).Value, Me.nudOrglRate.Value)
            .Item("OrglAmtVAT", _iRow).Value = Libs.Funs.JS_fBase2Orgl(cmbOrglID.Text, .Item("BaseAmtVAT", _iRow).Value, Me.nudOrglRate.Value)
            .Item("OrglAmtAftVAT", _iRow).Value = .Item("OrglAmtBefVAT", _iRow).Value + .Item("OrglAmtVAT", _iRow).Value
        End With
    End Sub
#End Region
#End Region
#Region "Controls Events"

#Region "nudOrglRate_ValueChanged"
    Private Sub nudOrglRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudOrglRate.ValueChanged
        If Status <= 1 Then Exit Sub
        ' The flag is set before the loop so that values AmtCalc writes into grid cells are
        ' ignored by dgvDetail_CellValueChanged. Finally clears it even if a row throws.
        _IsCalculating = True
        Try
            For i As Integer = 0 To dgvDetail.RowCount - 1
                ' Every row is recalculated as though its InvUnit had been edited.
                AmtCalc("InvUnit", i)
            Next
        Finally
            _IsCalculating = False
        End Try
        ' Totals are refreshed once, after all rows are done.
        dgvDetail.Summary()
    End Sub
#End Region

#Region "dgvDetail_CellValueChanged"
    Private Sub dgvDetail_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetail.CellValueChanged
        ' Negative column indexes, such as header cells, are ignored.
        If e.ColumnIndex < 0 Then Exit Sub
        If Status <= 1 Then Exit Sub
        With dgvDetail
            ' Changes that arrive while the grid has no current cell are ignored.
            If .CurrentCell Is Nothing Then Exit Sub
            Dim _ColName As String = .Columns(e.ColumnIndex).Name
            Select Case _ColName
                Case "InvQty", "InvUnit", "OrglAmtBefDisc", "DiscPercent", "OrglAmtDisc", "VATID", "BaseAmtVAT"
                    ' A change raised while a calculation is running is dropped, so a calculation
                    ' that writes into one of these columns does not start another.
                    If _IsCalculating Then Exit Sub
                    _IsCalculating = True
                    Try
                        Select Case _ColName
                            Case "InvQty", "InvUnit", "VolUnit", "OrglAmtBefDisc"
                                AmtCalc(_ColName, e.RowIndex)
                            Case "DiscPercent", "OrglAmtDisc"
                                DiscCalc(_ColName, e.RowIndex)
                            Case "VATID", "BaseAmtVAT"
                                VATCalc(_ColName, e.RowIndex)
                        End Select
                    Finally
                        _IsCalculating = False
                    End Try
            End Select
        End With
    End Sub
#End Region

#Region "cmbObjectID_SelectedIndexChanged"
    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        ' The name is filled before the Status check, so it updates in every status.
        txtObjectName.Text = cmbObjectID.ColValue(1)
        If Status <= 1 Then Exit Sub
        cmbPaymentID.Text = cmbObjectID.ColValue("PaymentID")
        ' The invoice object defaults to the document's object.
        cmbInvObjectID.Text = cmbObjectID.Text
    End Sub
#End Region
#Region "cmbObjectID_DataChanged"
    Private Sub cmbObjectID_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObjectID.DataChanged
        ' Reloads the invoice object list whenever the object list's data changes, keeping the two
        ' lists in step.
        cmbInvObjectID.DataLoad()
    End Sub
#End Region

#Region "cmbInvObjectID_SelectedIndexChanged"
    Private Sub cmbInvObjectID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbInvObjectID.SelectedIndexChanged
        txtInvObjectName.Text = cmbInvObjectID.ColValue("ObjectName")
        If Status <= 1 Then Exit Sub
        txtInvName.Text = cmbInvObjectID.ColValue("ObjectName")
        txtInvAddress.Text = cmbInvObjectID.ColValue("Address")
        txtTaxCode.Text = cmbInvObjectID.ColValue("TaxCode")
        txtInvBuyer.Text = cmbInvObjectID.ColValue("Buyer")
        cmbDebtAcctID.Text = cmbInvObjectID.ColValue("DebtRecAcctID")
        Dim _SI As New Libs.JS_SISetup
        ' The IsOversea flag of the invoice object selects the EX set of invoice form, code and
        ' serial from JS_SISetup; otherwise the domestic set is used.
        If CBool(cmbInvObjectID.ColValue("IsOversea")) Then
            txtInvForm.Text = _SI.InvFormEX
            txtInvCode.Text = _SI.InvCodeEX
            txtInvSeri.Text = _SI.InvSeriEX
        Else
            txtInvForm.Text = _SI.InvForm
            txtInvCode.Text = _SI.InvCode
            txtInvSeri.Text = _SI.InvSeri
        End If
    End Sub
#End Region

#Region "cmbSalesmanID_SelectedIndexChanged"
    Private Sub cmbSalesmanID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSalesmanID.SelectedIndexChanged
        txtSalemanName.Text = cmbSalesmanID.ColValue(1)
    End Sub
#End Region

#Region "cmbiData_SelectedIndexChanged"
    Private Sub cmbiData_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbiData.SelectedIndexChanged
        ' With nothing selected, the value is forced to 1 before the name is read.
        If cmbiData.SelectedIndex < 0 Then cmbiData.SelectedValue = 1
        txtiDataName.Text = cmbiData.ColValue(1)
    End Sub
#End Region

#Region "cmbiApp_SelectedIndexChanged"
    Private Sub cmbiApp_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbiApp.SelectedIndexChanged
        txtiAppName.Text = cmbiApp.ColValue(1)
    End Sub
#End Region

#Region "cmbPaymentID_SelectedIndexChanged"
    Private Sub cmbPaymentID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentID.SelectedIndexChanged
        txtPaymentName.Text = cmbPaymentID.ColValue(1)
    End Sub
#End Region

#Region "cmbOrglID_SelectedIndexChanged"
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOrglID.SelectedIndexChanged
        If Status <= 1 Then Exit Sub
        ' The rate is first taken from the chosen currency's ToDayRate. When the currency equals
        ' _AP.BaseID, the rate is then overwritten with 1 and locked. String.Compare here is
        ' case-sensitive, so "usd" does not match "USD".
        nudOrglRate.Value = CDec(cmbOrglID.ColValue("ToDayRate"))
        If String.Compare(cmbOrglID.Text, _AP.BaseID) = 0 Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub
#End Region


    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= 1 Then Exit Sub
        ' The profile supplies defaults for currency, data, VAT flag and account, job, cost and
        ' the five analysis codes.
        cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        cmbiData.Text = cmbProfileID.ColValue("iData")
        chkIsNoneVAT.Checked = CBool(cmbProfileID.ColValue("IsNoneVAT"))
        cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

#Region "cldDocumentDate_DateChanged"
    Private Sub cldDocumentDate_DateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cldDocumentDate.DateChanged
        If Status <= 1 Then Exit Sub
        ' Invoice and debt dates follow the document date only when Status is above 1.
        cldInvDate.Value = cldDocumentDate.Value
        cldDebtDate.Value = cldDocumentDate.Value
    End Sub
#End Region

#End Region
#Region "FAB"
    Private Sub btnFAB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFAB.Click
        ' BefDetail must return True before the dialog opens.
        If Not BefDetail() Then Exit Sub
        Dim FAB As New FA_frmLiquidationFAB
        With FAB
            .BranchID = Me.cmbBranchID.Text
            .MenuAllow = Me.MenuAllow
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The dialog's RowID is used as the session ID for loading rows.
                LoadFAB(.RowID)
            End If
        End With
    End Sub

    Private Sub LoadFAB(ByVal _SessionID As String)
        Dim dtFAB As New DataTable
        ' The profile's AcctID2 is passed as the sale account and AcctID1 as the cost account.
        dtFAB = Libs.Data.JS_fReturnDataTable("FA_spLiquidationDetail_Selected", {"@SessionID", "@SaleAcctID", "@CostAcctID"}, {_SessionID, cmbProfileID.ColValue("AcctID2"), cmbProfileID.ColValue("AcctID1")}, True)
        ' With preserveChanges True, edits already in _dtD win over incoming values for rows
        ' matched by primary key. Columns that _dtD lacks are dropped because of
        ' MissingSchemaAction.Ignore.
        _dtD.Merge(dtFAB, True, MissingSchemaAction.Ignore)
        ' The grid is rebound to _dtD so the merged rows show.
        dgvDetail.DataSource = _dtD
    End Sub

#End Region

End Class
