''' <summary>
''' Item Private [TPM2]: Piece work of each employee: the item and the quantity made, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmItemPrivate
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spItemPrivate"
        DetailFields = {"Quantity", "Remarks"}
        IsItem = True
        Text = "Item Private"
    End Sub
End Class
