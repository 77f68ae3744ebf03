''' <summary>
''' Tìm Đơn hàng for a delivery (SI_frmSellingItem.btnSO): the customer's approved orders not fully delivered; the
''' delivery hands RowID to SI_spSellingItemDetail_SO.
''' </summary>
Public Class SI_frmSellingItemSO
    Inherits SI_frmSellingSelect

    Public Sub New()
        MyBase.New()
        GridID = "SO" : FindSP = "SI_spSellingOrder_Find" : DetailSP = "SI_spSellingOrderDetail_Load"
        Where = "(S.iApp>=1) AND (S.iSODue<9)" : ObjectCol = "S.CusObjectID" : OrglCol = "S.OrglID"
        Text = "Tìm Đơn hàng"
    End Sub
End Class
