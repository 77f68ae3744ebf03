' Looks up a selling price for one item on a date. The caller sets the key properties, calls Load,
' then reads InvUnit, VolUnit and IsVolPrice. Load picks one of two stored procedures depending on
' whether PItemID is set.
Imports Cyvotor.Libs
Public Class SellPrice
    Public Property SellDate As Date
    Public Property BranchID As String
    Public Property OrglID As String = "VND"
    Public Property ObjectID As String
    Public Property PItemID As String = ""
    Public Property ItemID As String
    Public Property ColorID As String = "ZZZ"
    Public Property ItemSize As Integer = 0
    Public Property InvQty As Decimal = 0
    Public Property InvUnit As Decimal = 0
    Public Property VolUnit As Decimal = 0
    Public Property IsVolPrice As Boolean = False
    Sub Load()
        Dim D As New DataTable
        ' PItemID defaults to "", so the Get1 procedure without @PItemID runs unless a caller sets
        ' it.
        If PItemID.Equals("") Then
            ' Parameter names and values pair by position, so both arrays must keep the same
            ' order.
            Dim cols() As String = {"@Date", "@BranchID", "@OrglID", "@ObjectID", "@ItemID", "@ColorID", "@ItemSize", "@InvQty"}
            Dim vals() As Object = {SellDate, BranchID, OrglID, ObjectID, ItemID, ColorID, ItemSize, InvQty}
            D = Data.JS_fReturnDataTable("SI_spSellingPrice_Get1", cols, vals, True)
        Else
            Dim cols() As String = {"@Date", "@BranchID", "@OrglID", "@ObjectID", "@PItemID", "@ItemID", "@ColorID", "@ItemSize", "@InvQty"}
            Dim vals() As Object = {SellDate, BranchID, OrglID, ObjectID, PItemID, ItemID, ColorID, ItemSize, InvQty}
            D = Data.JS_fReturnDataTable("SI_spSellingPrice_Get2", cols, vals, True)
        End If
        ' With no rows, the three outputs keep their earlier values, which are 0, 0 and False on a
        ' new object.
        If D.Rows.Count > 0 Then
            ' Only the first returned row is read; any further rows are ignored.
            With D.Rows(0)
                InvUnit = .Item("InvUnit")
                VolUnit = .Item("VolUnit")
                IsVolPrice = .Item("IsVolPrice")
            End With
        End If
    End Sub
    Sub New()
    End Sub
End Class
