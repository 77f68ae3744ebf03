Imports Cyvotor.Libs.Data

''' <summary>
''' Materials moved from one order to another (OR): OM_frmEntry over PM_spProductionTransfer; each pick in
''' OM_frmProcessingTransferOM2 (an order's material line) adds its line (PM_spProductionTransferDetail_PM).
''' </summary>
Public Class OM_frmProcessingTransfer
    Inherits OM_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PM_spProductionTransfer"
        DetailFields = New String() {"PMMRowID", "PMFRowID", "ItemID", "ColorID", "ItemSize", "StoreID", "InvQty", "Remarks"}
        SelectText = "Chọn lệnh gia công"
        Text = "Processing Transfer"
    End Sub

    Protected Overrides Sub SelectLines()
        With New OM_frmProcessingTransferOM2
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrderTransID = OrderTransID
            ' The dialog lists the orders' lines of the material on the current line.
            If dgvDetail.CurrentRow IsNot Nothing Then
                .MItemID = Libs.Funs.JS_fIsNull(dgvDetail.Item("ItemID", dgvDetail.CurrentRow.Index).Value, "")
                .MColorID = Libs.Funs.JS_fIsNull(dgvDetail.Item("ColorID", dgvDetail.CurrentRow.Index).Value, "")
            End If
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _dtD.Merge(JS_fReturnDataTable(SPName & "Detail_PM", New String() {"@PMMRowID", "@PMFRowID"}, New Object() {.RowID, .PMFRowID}, True), True, MissingSchemaAction.Ignore)
            dgvDetail.DataSource = _dtD
        End With
    End Sub
End Class
