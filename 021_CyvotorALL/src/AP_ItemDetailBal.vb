''' <summary>
''' Item lines with lot and serial for the stock balance check of a document (AP_tblItemDetailBal,
''' AP_spItemDetailBal_Save/_Del/_BalCheck).
''' </summary>
Public Class AP_ItemDetailBal
    Inherits AP_ItemList

    Public Sub New()
        ' The prefix routes Save, Del and the checks to the AP_spItemDetailBal procedures. The two
        ' extra columns follow the base ones, and Save sends them as @LotID and @ItemSeri.
        MyBase.New("AP_spItemDetailBal")
        List.Columns.Add("LotID", GetType(String))
        List.Columns.Add("ItemSeri", GetType(String))
    End Sub

    Public Overloads Sub RowAdd(ByVal _ItemID As String, ByVal _ColorID As String, ByVal _ItemSize As Integer, ByVal _StoreID As String, ByVal _LocationID As String, ByVal _LotID As String, ByVal _ItemSeri As String, ByVal _InvQty As Decimal, ByVal _VolQty As Decimal)
        Dim _Row As DataRow = List.NewRow
        ' InvAcctID is always empty for these lines. Cells are set by name, so column order does
        ' not matter here.
        _Row("InvAcctID") = "" : _Row("StoreID") = _StoreID : _Row("LocationID") = _LocationID
        _Row("ItemID") = _ItemID : _Row("ColorID") = _ColorID : _Row("ItemSize") = _ItemSize
        _Row("InvQty") = _InvQty : _Row("VolQty") = _VolQty : _Row("LotID") = _LotID : _Row("ItemSeri") = _ItemSeri
        List.Rows.Add(_Row)
    End Sub
End Class
