''' <summary>
''' Picks the finished goods of a processing order to return; PM_spProductionFinishedF_PM reads them.
''' </summary>
Public Class OM_frmProcessingReturnOM
    Inherits OM_frmProcessingFinishedOM

    ''' <summary>
    ''' What was received (OF) and not yet returned (OT) is what can be returned.
    ''' </summary>
    Protected Overrides Function DetailFName() As String
        Return "OM_spProcessingReturnF_Load"
    End Function
End Class
