''' <summary>
''' Chọn Yêu cầu mua hàng: the pick list of PI_frmPurchasingSelect over the "PR" documents.
''' </summary>
Public Class PI_frmPurchasingOrderPR
    Inherits PI_frmPurchasingSelect

    Public Sub New()
        MyBase.New()
        GridID = "PR" : FindSP = "PI_spPurchasingRequest_Find" : DetailSP = "PI_spPurchasingRequestDetail_Load"
        Text = "Chọn Yêu cầu mua hàng"
    End Sub
End Class
