''' <summary>
''' Materials returned from production (MI): the processing return screen over production orders.
''' </summary>
Public Class PM_frmProductionMImport
    Inherits OM.OM_frmProcessingMImport

    Public Sub New()
        MyBase.New()
        OrderTransID = "PM"
        Text = "Production MImport"
    End Sub
End Class
