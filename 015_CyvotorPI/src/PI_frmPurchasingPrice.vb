''' <summary>
''' Purchase price lists (BPM): PI_frmEntry over PI_spPurchasingPrice; a line gives a vendor's price of an item
''' from the document date on, for a quantity from InvQty up, which BuyPrice reads through PI_spPurchasingPrice_Get.
''' </summary>
Public Class PI_frmPurchasingPrice
    Inherits PI_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "PI_spPurchasingPrice"
        DetailFields = New String() {"ItemID", "ColorID", "ItemSize", "InvQty", "InvCost", "VolCost", "IsVolPrice", "Remarks"}
        Text = "Purchasing Price"
    End Sub
End Class
