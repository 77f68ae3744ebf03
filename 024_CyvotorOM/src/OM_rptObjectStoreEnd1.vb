''' <summary>
''' Stock of the goods sent out for processing (stores of kind 1).
''' </summary>
Public Class OM_rptObjectStoreEnd1
    Inherits OM_rptObjectStore

    Public Sub New()
        MyBase.New()
        ReportKind = "End" : StoreKind = "(1)"
        Text = "Object Store End1"
    End Sub
End Class
