''' <summary>
''' Chi đặt cọc (ứng trước): PI_frmPurchasingCB over PI_spPurchasingOrderCB_Load/_Save.
''' </summary>
Public Class PI_frmPurchasingOrderCB
    Inherits PI_frmPurchasingCB

    Public Sub New()
        MyBase.New()
        LoadSP = "PI_spPurchasingOrderCB_Load" : SaveSP = "PI_spPurchasingOrderCB_Save" : IsCash = True
        Text = "Chi đặt cọc (ứng trước)"
    End Sub
End Class
