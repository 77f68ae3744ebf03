''' <summary>
''' Đề nghị thanh toán: PI_frmPurchasingCB over PI_spPurchasingItemDP_Load/_Save.
''' </summary>
Public Class PI_frmPurchasingItemDP
    Inherits PI_frmPurchasingCB

    Public Sub New()
        MyBase.New()
        LoadSP = "PI_spPurchasingItemDP_Load" : SaveSP = "PI_spPurchasingItemDP_Save" : IsCash = False
        Text = "Đề nghị thanh toán"
    End Sub
End Class
