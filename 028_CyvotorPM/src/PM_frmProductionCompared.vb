''' <summary>
''' Reconciliation of production orders (PC): the processing reconciliation screen over production orders.
''' </summary>
Public Class PM_frmProductionCompared
    Inherits OM.OM_frmProcessingCompared

    Public Sub New()
        MyBase.New()
        OrderTransID = "PM"
        Text = "Production Compared"
    End Sub
End Class
