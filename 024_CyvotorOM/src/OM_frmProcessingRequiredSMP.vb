''' <summary>
''' Deployment plan lines for a processing request; PM_spProductionRequiredF_SO reads the session.
''' </summary>
Public Class OM_frmProcessingRequiredSMP
    Inherits OM_frmProcessingOrderSMP
End Class
