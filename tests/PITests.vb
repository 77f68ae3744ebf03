Imports System.Reflection
Imports Cyvotor.PI
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The line rules of 015_CyvotorPI's entry screens, run on the screens' own grids without opening them: a purchase
''' line's amounts go from quantity and cost through discount, excise, import tax and VAT, and a discount typed as an
''' amount gives its percentage back; the lines of the other purchasing documents multiply quantity by cost and take
''' their VAT on the base amount.
''' </summary>
Public Class PITests
    Implements IClassFixture(Of SqlServerFixture)
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
        ' The purchasing setup row the screens read when they are created, and a 10% input VAT code.
        Data.JS_fExecuteNonQuery("IF OBJECT_ID('PI_tblSetup') IS NULL CREATE TABLE PI_tblSetup (IsActive bit NOT NULL, IsPRAutoClose bit NOT NULL, " &
                                 "IsPOAutoClose bit NOT NULL, IsPOClosedBySO bit NOT NULL, iDenyOverDay int NOT NULL, iDenyEarlyDay int NOT NULL, " &
                                 "IsDenyPIOverPO bit NOT NULL, IsColorPO bit NOT NULL, IsColorPR bit NOT NULL, IsBuyPrice bit NOT NULL)")
        Data.JS_fExecuteNonQuery("DELETE FROM CF_tblVATList WHERE (VATID='PIT10')")
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblVATList (VATID, VATName, VATPer) VALUES ('PIT10', N'VAT 10', 10)")
    End Sub

    Private Shared Function Run(ByVal _Type As Type, ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        Return _Type.GetMethod(_Name, _Flags).Invoke(_Obj, _Args)
    End Function

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function

    ''' <summary>A one-row table whose columns are typed Decimal, except the named text columns.</summary>
    Private Shared Function Line(ByVal _Text As String(), ByVal _Cols As String(), ByVal _Values As Object()) As DataTable
        Dim _dt As New DataTable
        For Each c As String In _Cols
            _dt.Columns.Add(c, If(Array.IndexOf(_Text, c) >= 0, GetType(String), GetType(Decimal)))
        Next
        _dt.Rows.Add(_Values)
        Return _dt
    End Function

    <Fact>
    Public Sub PurchasingItem_AmountsGoFromCostThroughDiscountExciseImportTaxAndVAT()
        Using _Form As New PI_frmPurchasingItem
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
            Dim _Cols As String() = {"POID", "VATID", "InvQty", "InvCost", "VolQty", "VolCost", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent",
                                     "OrglAmtDisc", "BaseAmtDisc", "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt",
                                     "ImpTaxBaseAmt", "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT"}
            Dim _dt As DataTable = Line({"POID", "VATID"}, _Cols,
                New Object() {"", "PIT10", 5D, 200D, 10D, 0D, 0D, 0D, 20D, 0D, 0D, 25D, 0D, 0D, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(GetType(PI_frmPurchasingItem), _Form, "AmtCalc", "InvCost", 0)
            ' 5 x 200 = 1000; 20% discount = 200; excise 25% of 800 = 200; import tax 10% of 1000 = 100; VAT 10% of 1100.
            With _dt.Rows(0)
                Assert.Equal(1000D, CDec(.Item("OrglAmtBefDisc")))
                Assert.Equal(100D, CDec(.Item("VolCost")))
                Assert.Equal(200D, CDec(.Item("BaseAmtDisc")))
                Assert.Equal(200D, CDec(.Item("ExciseBaseAmt")))
                Assert.Equal(100D, CDec(.Item("ImpTaxBaseAmt")))
                Assert.Equal(1100D, CDec(.Item("BaseAmtBefVAT")))
                Assert.Equal(110D, CDec(.Item("BaseAmtVAT")))
                Assert.Equal(1210D, CDec(.Item("OrglAmtAftVAT")))
            End With
            ' A discount typed as an amount gives back its percentage and carries on down the chain.
            _dt.Rows(0)("OrglAmtDisc") = 400D
            Run(GetType(PI_frmPurchasingItem), _Form, "DiscCalc", "OrglAmtDisc", 0)
            Assert.Equal(40D, CDec(_dt.Rows(0)("DiscPercent")))
            Assert.Equal(150D, CDec(_dt.Rows(0)("ExciseBaseAmt")))
        End Using
    End Sub

    <Fact>
    Public Sub EntryLines_AmountIsQuantityTimesCostWithVATOnTheBaseAmount()
        Using _Form As New PI_frmPurchasingQuotation
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
            Dim _dt As DataTable = Line({"VATID"}, {"VATID", "InvQty", "InvCost", "OrglAmtBefDisc", "BaseAmtBefDisc", "BaseAmtVAT"},
                                        New Object() {"PIT10", 3D, 150D, 0D, 0D, 0D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(GetType(PI_frmEntry), _Form, "AmtCalc", "InvQty", 0)
            Assert.Equal(450D, CDec(_dt.Rows(0)("OrglAmtBefDisc")))
            Assert.Equal(450D, CDec(_dt.Rows(0)("BaseAmtBefDisc")))
            Assert.Equal(45D, CDec(_dt.Rows(0)("BaseAmtVAT")))
            ' A column outside the amount rule changes nothing.
            _dt.Rows(0)("InvQty") = 4D
            Run(GetType(PI_frmEntry), _Form, "AmtCalc", "Remarks", 0)
            Assert.Equal(450D, CDec(_dt.Rows(0)("OrglAmtBefDisc")))
        End Using
    End Sub
End Class
