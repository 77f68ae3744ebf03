''' <summary>
''' Sales order lines for a processing request; PM_spProductionRequiredF_SO reads the session.
''' </summary>
Public Class OM_frmProcessingRequiredSO
    Inherits OM_frmProcessingOrderSO
End Class
