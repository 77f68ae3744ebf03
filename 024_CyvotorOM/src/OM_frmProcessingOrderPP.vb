''' <summary>
''' Picks the lines of a production plan (PP); RowSelected gives the plan's number.
''' </summary>
Public Class OM_frmProcessingOrderPP
    Inherits OM_frmProcessingOrderSO

    Public Sub New()
        MyBase.New()
        CalcSP = "PM_spProductionOrderF_PPCalc"
        CalcID = "@PPID"
        JS_Label1.Text = "Kế hoạch SX:"
        Text = "Kế hoạch sản xuất"
    End Sub
End Class
