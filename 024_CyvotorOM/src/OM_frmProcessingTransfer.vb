Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Funs

''' <summary>
''' Materials moved to an order (OR): OM_frmEntry over PM_spProductionTransfer; each material line is typed, and the
''' pick in OM_frmProcessingTransferOM2, filtered on its material, gives the order and product line that receive it.
''' </summary>
Public Class OM_frmProcessingTransfer
    Inherits OM_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PM_spProductionTransfer"
        DetailFields = New String() {"PMMRowID", "PMFRowID", "ItemID", "ColorID", "ItemSize", "StoreID", "InvQty", "Remarks"}
        SelectText = "Chọn lệnh gia công"
        IsTyped = True
        Text = "Processing Transfer"
    End Sub

    Protected Overrides Sub SelectLines()
        If dgvDetail.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = CType(dgvDetail.CurrentRow.DataBoundItem, DataRowView).Row
        With New OM_frmProcessingTransferOM2
            .MenuAllow = MenuAllow
            .ObjectID = cmbObjectID.Text
            .OrderTransID = OrderTransID
            .MItemID = JS_fIsNull(r("ItemID"), "") : .MColorID = JS_fIsNull(r("ColorID"), "") : .MItemSize = Val(JS_fIsNull(r("ItemSize"), 0))
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            r("PMMRowID") = .RowID : r("PMFRowID") = .PMFRowID
        End With
    End Sub
End Class
