''' <summary>
''' Balance of the goods received on consignment (stores of kind 5).
''' </summary>
Public Class OM_rptObjectStoreTrial5
    Inherits OM_rptObjectStore

    Public Sub New()
        MyBase.New()
        ReportKind = "Trial" : StoreKind = "(5)"
        Text = "Object Store Trial5"
    End Sub
End Class
