Imports Cyvotor.Libs
Imports Cyvotor.ALL
Partial Public Class IV_frmTransferItem
    Inherits JS_Form

    ''' <summary>
    ''' Runs the detail stored procedure for the given session and merges its rows into _dtD.
    ''' MissingSchemaAction.Ignore drops any result column that _dtD lacks, so the grid keeps its
    ''' schema.
    ''' </summary>
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim _dtCFI As DataTable = Data.JS_fReturnDataTable("IV_spTransferItemDetail_CFI", {"@SessionID"}, {_SessionID}, True)
        ' A missing or empty result leaves _dtD and the grid as they are.
        If _dtCFI Is Nothing OrElse _dtCFI.Rows.Count <= 0 Then Exit Sub

        _dtD.Merge(_dtCFI, False, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD
        For i As Integer = 0 To dgvDetail.RowCount - 1
            ' Every grid row gets the selected profile's source and destination stores, including
            ' rows that were there before the merge.
            dgvDetail.Item("StoreID1", i).Value = cmbProfileID.ColValue("StoreID1")
            dgvDetail.Item("StoreID2", i).Value = cmbProfileID.ColValue("StoreID2")
            LockCell(i)
        Next
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext
        Subs.JS_sDelNone(_dtD, "ItemID")
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Using _Form As New JS_frmImport(MenuID)
        If _Form.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' Unlike CFILoad, the import replaces _dtD outright instead of merging into it.
        _dtD = Data.JS_fReturnDataTable("IV_spTransferItemDetail_Imp", {"@OutputName"}, {Common.JS_OutputName}, True)
        dgvDetail.DataSource = _dtD
        For i As Integer = 0 To dgvDetail.RowCount - 1
            ' The flag is True only while QtyCalc runs for one row, and each imported row is
            ' recalculated from its InvQty column.
            _IsCalculating = True
            QtyCalc("InvQty", i)
            _IsCalculating = False
        Next
        End Using
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Dim _MenuRun As New JS_MenuRun
        With _MenuRun
            ' The drilldown flag and RowID pass the current MRowID to the IV module's IME menu.
            ' This is the same pair that OpenMRowID reads on this form.
            .IsThrilldown = True
            .ModuleID = "IV"
            .MenuID = "IME"
            .EntryID = lblMRowID.Text
            .RowID = lblMRowID.Text
        End With
        MenuAll.JS_TransOpen(_MenuRun)
    End Sub

    Private Sub cmbObjectID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbObjectID.SelectedIndexChanged
        txtVenObjectName.Text = cmbObjectID.ColValue(1)
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        txtProfileName.Text = cmbProfileID.ColValue(1)
        ' The profile name always updates. Its defaults are copied only while Status is above 1,
        ' so browsing saved vouchers never overwrites their stored values.
        If Status <= 1 Then Exit Sub
        nudiData.Value = cmbProfileID.ColValue("iData")
        cmbJobID.Text = cmbProfileID.ColValue("JobID")
        cmbCostID.Text = cmbProfileID.ColValue("CostID")
        cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

    Private Sub cmbTransporterID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTransporterID.SelectedIndexChanged
        txtTransporterName.Text = cmbTransporterID.ColValue("TransporterName")
        ' As with the profile, driver and truck are filled from the transporter only while Status
        ' is above 1.
        If Status <= 1 Then Exit Sub
        txtDevDriver.Text = cmbTransporterID.ColValue("Driver")
        txtDevTruck.Text = cmbTransporterID.ColValue("RegisterNo")
    End Sub

    Private Sub nudiData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiData.ValueChanged
        txtiDataName.Text = Funs.JS_fSystemListGet("iData", nudiData.Value.ToString)
    End Sub
    Private Sub nudiApp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiApp.ValueChanged
        txtiAppName.Text = Funs.JS_fSystemListGet("iApp", nudiApp.Value.ToString)
    End Sub
    Private Sub nudiStatus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudiStatus.ValueChanged
        ' The status name is looked up under the "iITStatus" list, not "iStatus".
        txtiStatusName.Text = Funs.JS_fSystemListGet("iITStatus", nudiStatus.Value.ToString)
    End Sub
End Class
