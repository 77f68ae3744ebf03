''' <summary>
''' Tìm Phiếu bán hàng for a sales return (SI_frmSellingReturn.btnSI): the customer's approved deliveries; the
''' return hands RowID to SI_spSellingReturnDetail_SI.
''' </summary>
Public Class SI_frmSellingReturnSI
    Inherits SI_frmSellingSelect

    Public Sub New()
        MyBase.New()
        GridID = "SI" : FindSP = "SI_spSellingItem_Find" : DetailSP = "SI_spSellingItemDetail_Load"
        Where = "(G.iApp>=1)" : ObjectCol = "G.ObjectID" : OrglCol = "G.OrglID"
        Text = "Tìm Phiếu bán hàng"
    End Sub
End Class
