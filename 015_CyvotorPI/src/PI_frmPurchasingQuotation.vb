''' <summary>
''' Purchasing quotations (PQ): PI_frmEntry over PI_spPurchasingQuotation; orders take their lines from them
''' through PI_frmPurchasingOrderPQ.
''' </summary>
Public Class PI_frmPurchasingQuotation
    Inherits PI_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PI_spPurchasingQuotation"
        DetailFields = New String() {"ItemID", "ColorID", "ItemSize", "InvQty", "InvCost", "OrglAmtBefDisc", "BaseAmtBefDisc", "VATID", "BaseAmtVAT", "Remarks"}
        Text = "Purchasing Quotation"
    End Sub
End Class
