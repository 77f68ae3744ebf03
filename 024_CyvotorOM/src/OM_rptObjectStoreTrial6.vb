''' <summary>
''' Balance of the goods received for processing (stores of kind 6).
''' </summary>
Public Class OM_rptObjectStoreTrial6
    Inherits OM_rptObjectStore

    Public Sub New()
        MyBase.New()
        ReportKind = "Trial" : StoreKind = "(6)"
        Text = "Object Store Trial6"
    End Sub
End Class
