''' <summary>
''' Materials issued to the processor (OE): OM_frmEntry over PM_spProductionMExport; its lines are the
''' materials of an order picked in OM_frmProcessingMExportOM (PM_spProductionMExportDetail_PM).
''' </summary>
Public Class OM_frmProcessingMExport
    Inherits OM_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PM_spProductionMExport"
        DetailFields = New String() {"PMMRowID", "PMDRowID", "ItemID", "ColorID", "ItemSize", "StoreID", "InvQty", "VolQty", "Remarks"}
        SelectText = "Chọn lệnh gia công"
        Text = "Processing MExport"
    End Sub

    Protected Overrides Sub SelectLines()
        With New OM_frmProcessingMExportOM
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrderTransID = OrderTransID
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            LoadLines(SPName & "Detail_PM", .RowID, New String() {}, New Object() {})
        End With
    End Sub
End Class
