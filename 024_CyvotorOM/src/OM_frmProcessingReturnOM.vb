''' <summary>
''' Picks the finished goods of a processing order to return; PM_spProductionFinishedF_PM reads them.
''' </summary>
Public Class OM_frmProcessingReturnOM
    Inherits OM_frmProcessingFinishedOM
End Class
