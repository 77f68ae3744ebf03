''' <summary>
''' Processing price of a finished item for an object on a date (OM_spProcessingPrice_Get), read by
''' the processing order and finished-goods screens when setup turns IsOMPrice on.
''' </summary>
Public Class OMPrice
#Region "Properities"
    Public Property OMDate As DateTime
    Public Property BranchID As String
    Public Property ObjectID As String
    Public Property FItemID As String
    Public Property FColorID As String = "ZZZ"
    Public Property FItemSize As Integer = 0
    Public Property InvQty As Decimal = 0
    Public Property InvCost As Decimal = 0
    Public Property VolCost As Decimal = 0
    Public Property IsVolPrice As Boolean = False
#End Region

#Region "Functions"
    Public Sub Load()
        Dim _In As New DataTable
        Dim _Key() As String = New String() {"@Date", "@BranchID", "@ObjectID", "@ItemID", "@ColorID", "@ItemSize", "@InvQty"}
        Dim _Val() As Object = New Object() {Me.OMDate, Me.BranchID, Me.ObjectID, Me.FItemID, Me.FColorID, Me.FItemSize, Me.InvQty}
        _In = Global.Cyvotor.Libs.Data.JS_fReturnDataTable("OM_spProcessingPrice_Get", _Key, _Val, True)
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
