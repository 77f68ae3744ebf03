' Loads transfer-export detail rows into the dgvDetail grid through stored procedures, either
' appended from a session's CFI result or replacing the table with the items of a scanned IS
' document. Both paths share the form-level _dtD table as the grid's data source, copy store IDs
' from the selected profile into every row, lock cells row by row, and end with JS_sDelNone on
' ItemID. The IS path then fills header fields from IV_tblIERequired. The confirm button opens the
' IME menu entry of the IV module for the current lblMRowID.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Partial Public Class IV_frmTransferExport
    Inherits Cyvotor.Libs.JS_Form

#Region "CFI"
    Private Sub CFILoad(ByVal _SessionID As String)
        Dim _dtCFI As New DataTable
        '------------------------------------------------------------------------------------------
        _dtCFI = JS_fReturnDataTable("IV_spTransferItemDetail_CFI", _
                                     {"@SessionID"}, _
                                     {_SessionID}, True)

        ' A Nothing or empty result returns early, leaving _dtD and the grid unchanged.
        If _dtCFI Is Nothing OrElse _dtCFI.Rows.Count <= 0 Then Exit Sub

        ' Merge adds the CFI rows to the rows already in _dtD; MissingSchemaAction.Ignore drops
        ' result columns that _dtD lacks, and preserveChanges False lets incoming values overwrite
        ' rows matched by primary key.
        _dtD.Merge(_dtCFI, False, MissingSchemaAction.Ignore)

        dgvDetail.DataSource = _dtD

        ' The loop runs after rebinding, so it covers both earlier rows and the merged ones.
        For i As Integer = 0 To dgvDetail.RowCount - 1
            dgvDetail.Item("StoreID1", i).Value = cmbProfileID.ColValue("StoreID1")
            dgvDetail.Item("StoreID2", i).Value = cmbProfileID.ColValue("StoreID2")

            LockCell(i)
        Next i
        dgvDetail.EnterMode = JS_Grid.EnterModeValue.MoveNext

        JS_sDelNone(_dtD, "ItemID")
    End Sub

#End Region


    Private Sub btnISID_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnISID.Click
        '--------------------------------------------------------------------------------------------
        If nudiStatus.Value > 0 Then Exit Sub
        If JS_fErrorPro(cmbProfileID, Status, "") Then Exit Sub

        Dim _frm As New JS_frmBarcodeRead

        With _frm
            .TransID = "IS"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Unlike CFILoad, this replaces _dtD outright, discarding any rows loaded before.
                _dtD = JS_fReturnDataTable("IV_spTransferItemDetail_ISID", _
                                           {"@ISID", "@TransID", "@ObjectID"}, _
                                           {.EntryID, TransID, cmbObjectID.Text}, True)
                If _dtD.Rows.Count > 0 Then
                    lblIRSMRowID.Text = _dtD.Rows(0)("IRSMRowID")
                Else
                    lblIRSMRowID.Text = ""
                End If

                dgvDetail.DataSource = _dtD
                For i As Integer = 0 To dgvDetail.RowCount - 1
                    _IsCalculating = True
                    LockCell(i)
                    QtyCalc("InvQty", i)
                    dgvDetail.Item("StoreID2", i).Value = cmbProfileID.ColValue("StoreID2")
                    _IsCalculating = False
                Next i

                ' ISInfo runs after the grid loop and, when a header row exists, overwrites the
                ' lblIRSMRowID value set from the first detail row.
                ISInfo(.EntryID)
                JS_sDelNone(_dtD, "ItemID")
            End If
        End With
    End Sub
    Private Sub ISInfo(ByVal _ISID As String)
        Dim _sql As String = "SELECT * FROM IV_tblIERequired WHERE (DocumentID=@DocumentID)"
        Dim _dt As New DataTable
        _dt = JS_fReturnDataTable(_sql, {"@DocumentID"}, {_ISID}, False)
        ' With no matching header row, the header fields keep their current values.
        If _dt.Rows.Count <= 0 Then Exit Sub
        With _dt.Rows(0)
            cmbITBranchID.Text = .Item("BranchID")
            cmbObjectID.Text = JS_fIsNull(.Item("ObjectID"), "")
            txtDevShipper.Text = JS_fIsNull(.Item("DevShipper"), "")
            txtDevReceiver.Text = JS_fIsNull(.Item("DevReceiver"), "")
            lblIRSMRowID.Text = JS_fIsNull(.Item("MRowID"), "")
        End With
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnConfirm.Click
        '-----------------------------------------------------------------------
        Dim _frm As New JS_MenuRun() With _
        {
            .IsThrilldown = True,
            .ModuleID = "IV",
            .MenuID = "IME",
            .EntryID = lblMRowID.Text,
            .RowID = lblMRowID.Text
        }
        MenuAll.JS_TransOpen(_frm)
    End Sub
End Class
