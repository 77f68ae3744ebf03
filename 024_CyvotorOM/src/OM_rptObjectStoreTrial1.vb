''' <summary>
''' Balance of the goods sent out for processing (stores of kind 1).
''' </summary>
Public Class OM_rptObjectStoreTrial1
    Inherits OM_rptObjectStore

    Public Sub New()
        MyBase.New()
        ReportKind = "Trial" : StoreKind = "(1)"
        Text = "Object Store Trial1"
    End Sub
End Class
