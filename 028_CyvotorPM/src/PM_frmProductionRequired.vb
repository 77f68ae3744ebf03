''' <summary>
''' Production requests (MQ): the processing request screen on the same PM_spProductionRequired procedures, under its own transaction.
''' </summary>
Public Class PM_frmProductionRequired
    Inherits OM.OM_frmProcessingRequired

    Public Sub New()
        MyBase.New()
        Text = "Production Required"
    End Sub
End Class
