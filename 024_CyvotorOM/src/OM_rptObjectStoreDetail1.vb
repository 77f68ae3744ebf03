''' <summary>
''' Movements of the goods sent out for processing (stores of kind 1).
''' </summary>
Public Class OM_rptObjectStoreDetail1
    Inherits OM_rptObjectStore

    Public Sub New()
        MyBase.New()
        ReportKind = "Detail" : StoreKind = "(1)"
        Text = "Object Store Detail1"
    End Sub
End Class
