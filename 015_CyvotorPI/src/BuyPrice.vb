''' <summary>
''' Holds a purchase-price lookup key (date, branch, item, color, size, quantity) and, after Load
''' runs PI_spPurchasingPrice_Get, the returned inventory cost, volume cost and volume-price flag.
''' Set the key properties before calling Load.
''' </summary>
Public Class BuyPrice
#Region "Properities"
    Public Property BuyDate As DateTime
    Public Property BranchID As String
    Public Property OrglID As String = "VND"
    Public Property ObjectID As String
    Public Property ItemID As String
    Public Property ColorID As String = "ZZZ"
    Public Property ItemSize As Integer = 0
    Public Property InvQty As Decimal = 0
    Public Property InvCost As Decimal = 0
    Public Property VolCost As Decimal = 0
    Public Property IsVolPrice As Boolean = False
#End Region

#Region "Functions"
    Public Sub Load()
        Dim _In As New DataTable
        ' Each parameter name pairs with the value at the same index in _Val, so both arrays must
        ' keep the same order.
        Dim _Key() As String = New String() {"@Date", "@BranchID", "@OrglID", "@ObjectID", "@ItemID", "@ColorID", "@ItemSize", "@InvQty"}
        Dim _Val() As Object = New Object() {Me.BuyDate, Me.BranchID, Me.OrglID, Me.ObjectID, Me.ItemID, Me.ColorID, Me.ItemSize, Me.InvQty}
        _In = Global.Cyvotor.Libs.Data.JS_fReturnDataTable("PI_spPurchasingPrice_Get", _Key, _Val, True)
        ' With no rows, the cost fields keep their previous values, zero by default.
        If _In.Rows.Count > 0 Then
            With _In.Rows(0)
                Me.InvCost = CDec(.Item("InvCost"))
                Me.VolCost = CDec(.Item("VolCost"))
                Me.IsVolPrice = CBool(.Item("IsVolPrice"))
            End With
        End If
    End Sub
#End Region

End Class
