''' <summary>
''' Materials moved between production orders (MR): the processing transfer screen over production orders.
''' </summary>
Public Class PM_frmProductionTransfer
    Inherits OM.OM_frmProcessingTransfer

    Public Sub New()
        MyBase.New()
        OrderTransID = "PM"
        Text = "Production Transfer"
    End Sub
End Class
