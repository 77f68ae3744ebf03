''' <summary>
''' Chọn Đơn đặt hàng: the pick list of PI_frmPurchasingSelect over the "PO" documents.
''' </summary>
Public Class PI_frmPurchasingItemPO
    Inherits PI_frmPurchasingSelect

    Public Sub New()
        MyBase.New()
        GridID = "PO" : FindSP = "PI_spPurchasingOrder_Find" : DetailSP = "PI_spPurchasingOrderDetail_Load"
        Text = "Chọn Đơn đặt hàng"
    End Sub
End Class
