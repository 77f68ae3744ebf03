''' <summary>
''' Materials the processor returns (OI): OM_frmEntry over PM_spProductionMImport; its lines are the
''' materials of an order picked in OM_frmProcessingMImportOM (PM_spProductionMImportDetail_PM).
''' </summary>
Public Class OM_frmProcessingMImport
    Inherits OM_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PM_spProductionMImport"
        DetailFields = New String() {"PMMRowID", "PMDRowID", "ItemID", "ColorID", "ItemSize", "StoreID", "InvQty", "VolQty", "Remarks"}
        SelectText = "Chọn lệnh gia công"
        Text = "Processing MImport"
    End Sub

    Protected Overrides Sub SelectLines()
        With New OM_frmProcessingMImportOM
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrderTransID = OrderTransID
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            LoadLines(SPName & "Detail_PM", .RowID, New String() {}, New Object() {})
        End With
    End Sub
End Class
