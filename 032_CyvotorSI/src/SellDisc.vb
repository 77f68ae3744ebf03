Imports Cyvotor.Libs
Public Class SellDisc
    Public Property SellDate As Date
    Public Property BranchID As String
    Public Property ObjectID As String
    Public Property ItemID As String
    Public Property ColorID As String = "ZZZ"
    Public Property ItemSize As Integer = 0
    Public Property InvQty As Decimal = 0
    Public Property DiscPer As Decimal = 0
    ''' <summary>
    ''' Load sends the eight fields to SI_spSellingDisc_Get and takes DiscPer from the first row
    ''' returned; when no row comes back, DiscPer keeps whatever it held before, which is 0 on a new
    ''' object.
    ''' </summary>
    Sub Load()
        Dim cols() As String = {"@Date", "@BranchID", "@ObjectID", "@ItemID", "@ColorID", "@ItemSize", "@InvQty"}
        Dim vals() As Object = {SellDate, BranchID, ObjectID, ItemID, ColorID, ItemSize, InvQty}
        Dim D As DataTable = Data.JS_fReturnDataTable("SI_spSellingDisc_Get", cols, vals, True)
        If D.Rows.Count > 0 Then DiscPer = D.Rows(0).Item("DiscPer")
    End Sub
End Class
