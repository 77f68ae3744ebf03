''' <summary>
''' Materials issued to production (ME): the processing issue screen over production orders.
''' </summary>
Public Class PM_frmProductionMExport
    Inherits OM.OM_frmProcessingMExport

    Public Sub New()
        MyBase.New()
        OrderTransID = "PM"
        Text = "Production MExport"
    End Sub
End Class
