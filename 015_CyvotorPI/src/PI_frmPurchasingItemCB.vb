''' <summary>
''' Chi tiền mua hàng: PI_frmPurchasingCB over PI_spPurchasingItemCB_Load/_Save.
''' </summary>
Public Class PI_frmPurchasingItemCB
    Inherits PI_frmPurchasingCB

    Public Sub New()
        MyBase.New()
        LoadSP = "PI_spPurchasingItemCB_Load" : SaveSP = "PI_spPurchasingItemCB_Save" : IsCash = True
        Text = "Chi tiền mua hàng"
    End Sub
End Class
