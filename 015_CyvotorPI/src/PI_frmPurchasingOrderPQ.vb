''' <summary>
''' Chọn Báo giá: the pick list of PI_frmPurchasingSelect over the "PQ" documents.
''' </summary>
Public Class PI_frmPurchasingOrderPQ
    Inherits PI_frmPurchasingSelect

    Public Sub New()
        MyBase.New()
        GridID = "PQ" : FindSP = "PI_spPurchasingQuotation_Find" : DetailSP = "PI_spPurchasingQuotationDetail_Load"
        Text = "Chọn Báo giá"
    End Sub
End Class
