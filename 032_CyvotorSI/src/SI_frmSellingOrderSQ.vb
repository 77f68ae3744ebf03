''' <summary>
''' Chọn Báo giá for a sales order (SI_frmSellingOrder.btnSQ): the customer's open quotations; the order hands
''' RowID to SI_spSellingOrderDetail_SQ.
''' </summary>
Public Class SI_frmSellingOrderSQ
    Inherits SI_frmSellingSelect

    Public Sub New()
        MyBase.New()
        GridID = "SQ" : FindSP = "SI_spSellingQuotation_Find" : DetailSP = "SI_spSellingQuotationDetail_Load"
        Where = "(S.iStatus<2) AND (S.IsClosed=0)" : ObjectCol = "S.ObjectID" : OrglCol = "S.OrglID"
        Text = "Chọn Báo giá"
    End Sub
End Class
