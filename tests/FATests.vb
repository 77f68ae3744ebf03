Imports System.Reflection
Imports Cyvotor.FA
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The amount rules of 018_CyvotorFA's asset vouchers, with the setup read from the SQL Server stand-in: a line's
''' amount, discount, import tax and VAT follow from its quantity and unit price, and the price from the amount.
''' </summary>
Public Class FATests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    <Fact>
    Public Sub ReturnAsset_LineAmountsFollowQuantityDiscountAndTaxes()
        Using _Form As New FA_frmReturnAsset
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim _Type As Type = GetType(FA_frmReturnAsset)
            Dim _Lines As New DataTable
            For Each _Col As String In {"InvQty", "InvUnit", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc",
                    "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt",
                    "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT"}
                _Lines.Columns.Add(_Col, GetType(Decimal)).DefaultValue = 0D
            Next
            _Lines.Columns.Add("VATID", GetType(String)).DefaultValue = ""
            Dim _Row As DataRow = _Lines.Rows.Add()
            _Row("InvQty") = 4D : _Row("InvUnit") = 250D : _Row("DiscPercent") = 10D : _Row("ImpTaxPercent") = 5D
            Dim _Grid As JS_GridX = _Type.GetProperty("dgvDetail", _Flags).GetValue(_Form, Nothing)
            _Grid.BindingContext = New BindingContext
            _Grid.DataSource = _Lines
            CType(_Type.GetProperty("nudOrglRate", _Flags).GetValue(_Form, Nothing), JS_NumericUpDown).Value = 1
            Dim _AmtCalc As MethodInfo = _Type.GetMethod("AmtCalc", _Flags)

            _AmtCalc.Invoke(_Form, New Object() {"InvQty", 0})
            Assert.Equal(1000D, _Grid.Item("OrglAmtBefDisc", 0).Value)
            Assert.Equal(100D, _Grid.Item("BaseAmtDisc", 0).Value)
            ' Import tax is charged on the amount after discount: (1000 - 100) x 5%.
            Assert.Equal(45D, _Grid.Item("ImpTaxBaseAmt", 0).Value)
            ' VAT is taken on that amount plus the import tax; the line has no VAT code.
            Assert.Equal(945D, _Grid.Item("BaseAmtBefVAT", 0).Value)
            Assert.Equal(945D, _Grid.Item("OrglAmtAftVAT", 0).Value)

            ' An amount typed on the line gives the unit price back; with no quantity the price is 0.
            _Grid.Item("OrglAmtBefDisc", 0).Value = 900D
            _AmtCalc.Invoke(_Form, New Object() {"OrglAmtBefDisc", 0})
            Assert.Equal(225D, _Grid.Item("InvUnit", 0).Value)
            Assert.Equal(90D, _Grid.Item("OrglAmtDisc", 0).Value)
            _Grid.Item("InvQty", 0).Value = 0D
            _AmtCalc.Invoke(_Form, New Object() {"OrglAmtBefDisc", 0})
            Assert.Equal(0D, _Grid.Item("InvUnit", 0).Value)
        End Using
    End Sub
End Class
