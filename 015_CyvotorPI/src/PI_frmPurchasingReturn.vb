''' <summary>
''' Purchase returns (PT): the purchase receipt screen saving its documents with @IsPT = 1.
''' </summary>
Public Class PI_frmPurchasingReturn
    Inherits PI_frmPurchasingItem

    Public Sub New()
        MyBase.New()
        IsPT = 1
        Text = "Purchasing Return"
        SuperTabItem2.Text = "2.Phiếu trả hàng"
    End Sub
End Class
