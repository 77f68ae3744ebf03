''' <summary>
''' Processing invoices received (OV): OM_frmEntry over OM_spProcessingInvoice; its lines are the finished
''' goods received from the object up to the invoice date booked without VAT (IsNoneVAT) and not yet invoiced
''' (OM_spProcessingInvoiceDetail_OF), which it marks IsHadOV. OM_spProcessingInvoice_Post posts them (GJ_frmRePost).
''' </summary>
Public Class OM_frmProcessingInvoice
    Inherits OM_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "OM_spProcessingInvoice"
        DetailFields = New String() {"OFMRowID", "OFDRowID", "ItemID", "ColorID", "ItemSize", "InvQty", "InvUnit", "BaseAmtBefVAT", "VATID", "BaseAmtVAT"}
        SelectText = "Chọn phiếu nhận thành phẩm"
        Text = "Processing Invoice"
    End Sub

    Protected Overrides Sub SelectLines()
        LoadLines(SPName & "Detail_OF", lblMRowID.Text, New String() {"@ObjectID", "@Date"}, New Object() {cmbObjectID.Text, cldDocumentDate.Value})
    End Sub
End Class
