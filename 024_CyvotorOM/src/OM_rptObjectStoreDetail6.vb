''' <summary>
''' Movements of the goods received for processing (stores of kind 6).
''' </summary>
Public Class OM_rptObjectStoreDetail6
    Inherits OM_rptObjectStore

    Public Sub New()
        MyBase.New()
        ReportKind = "Detail" : StoreKind = "(6)"
        Text = "Object Store Detail6"
    End Sub
End Class
