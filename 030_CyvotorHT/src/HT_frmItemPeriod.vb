''' <summary>
''' Item Period [TPM3]: Piece work of a department over a period: the items and the quantities made, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmItemPeriod
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spItemPeriod"
        DetailFields = {"Quantity", "Remarks"}
        IsItemDetail = True
        Text = "Item Period"
    End Sub
End Class
