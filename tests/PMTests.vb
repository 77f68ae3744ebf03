Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.PM
Imports Xunit

''' <summary>
''' The quantity rules of 028_CyvotorPM's production grids (PM_Calc), with the units' rounding read from
''' the SQL Server stand-in: a quantity pair kept in step through the line's factor, costs from amounts,
''' and the stock handed out over the lines of an item.
''' </summary>
Public Class PMTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
    End Sub

    Private Shared Function Line(ByVal _InvUMID As String, ByVal _VolUMID As String, ByVal _Factor As Decimal, ByVal _IsFixed As Boolean, ByVal _InvQty As Decimal, ByVal _VolQty As Decimal) As DataGridView
        Dim _Grid As New DataGridView With {.AllowUserToAddRows = False}
        For Each _Col As String In New String() {"InvUMID", "VolUMID", "IsFixedFactor", "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"}
            _Grid.Columns.Add(_Col, _Col)
        Next
        _Grid.Rows.Add(_InvUMID, _VolUMID, _IsFixed, _Factor, _InvQty, _VolQty, 0D, 0D, 0D)
        Return _Grid
    End Function

    <Fact>
    Public Sub QtyPair_FollowsTheFactorEitherWay()
        ' From the inventory unit: volume = inventory x factor.
        Dim _Grid As DataGridView = Line("BOX", "PCS", 12D, False, 3D, 0D)
        PM_Calc.QtyPair(_Grid, "", False, 0)
        Assert.Equal(36D, CDec(_Grid("VolQty", 0).Value))

        ' From the volume unit with a fixed factor: inventory = volume / factor.
        _Grid = Line("BOX", "PCS", 12D, True, 3D, 30D)
        PM_Calc.QtyPair(_Grid, "", True, 0)
        Assert.Equal(2.5D, CDec(_Grid("InvQty", 0).Value))

        ' Both given and the factor free: the factor follows them.
        _Grid = Line("BOX", "PCS", 12D, False, 4D, 30D)
        PM_Calc.QtyPair(_Grid, "", True, 0)
        Assert.Equal(7.5D, CDec(_Grid("Factor", 0).Value))

        ' In one unit both quantities are the same and the factor is 1.
        _Grid = Line("PCS", "PCS", 12D, False, 4D, 30D)
        PM_Calc.QtyPair(_Grid, "", True, 0)
        Assert.Equal(30D, CDec(_Grid("InvQty", 0).Value))
        Assert.Equal(1D, CDec(_Grid("Factor", 0).Value))
    End Sub

    <Fact>
    Public Sub CostCalc_GivesTheAmountAndTheOtherUnitCost()
        Dim _Grid As DataGridView = Line("BOX", "PCS", 12D, False, 2D, 24D)
        _Grid("InvCost", 0).Value = 60D
        PM_Calc.CostCalc(_Grid, "InvCost", 0)
        Assert.Equal(120D, CDec(_Grid("CostAmt", 0).Value))
        Assert.Equal(5D, CDec(_Grid("VolCost", 0).Value))

        ' A new amount gives both unit costs; with no quantity the unit cost is 0.
        _Grid = Line("BOX", "PCS", 12D, False, 0D, 24D)
        _Grid("CostAmt", 0).Value = 48D
        PM_Calc.CostCalc(_Grid, "CostAmt", 0)
        Assert.Equal(2D, CDec(_Grid("VolCost", 0).Value))
        Assert.Equal(0D, CDec(_Grid("InvCost", 0).Value))
    End Sub

    <Fact>
    Public Sub Allocate_ServesTheLinesInOrderUntilTheStockRunsOut()
        Assert.Equal(New Decimal() {4D, 5D, 1D}, PM_Calc.Allocate(10D, New Decimal() {4D, 5D, 3D}))
        Assert.Equal(New Decimal() {4D, 5D, 3D}, PM_Calc.Allocate(50D, New Decimal() {4D, 5D, 3D}))
        Assert.Equal(New Decimal() {0D, 0D}, PM_Calc.Allocate(0D, New Decimal() {4D, 5D}))
    End Sub
End Class
