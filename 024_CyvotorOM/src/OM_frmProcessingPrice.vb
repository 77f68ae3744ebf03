''' <summary>
''' Processing price lists (OPM): OM_frmEntry over OM_spProcessingPrice; a line gives the object's price of a
''' finished item from the document date on, for a quantity from InvQty up, which OMPrice reads through
''' OM_spProcessingPrice_Get.
''' </summary>
Public Class OM_frmProcessingPrice
    Inherits OM_frmEntry

    Public Sub New()
        MyBase.New()
        SPName = "OM_spProcessingPrice"
        DetailFields = New String() {"ItemID", "ColorID", "ItemSize", "InvQty", "InvCost", "VolCost", "IsVolPrice", "Remarks"}
        Text = "Processing Price"
    End Sub
End Class
