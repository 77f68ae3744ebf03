''' <summary>
''' Picks the lines of an order's deployment plan (SMP) of the branch and object.
''' </summary>
Public Class OM_frmProcessingOrderSMP
    Inherits OM_frmProcessingOrderSO

    Public Sub New()
        MyBase.New()
        CalcSP = "PM_spProductionOrderF_SMPCalc"
        Text = "Kế hoạch triển khai SO"
    End Sub
End Class
