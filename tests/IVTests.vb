Imports System.Reflection
Imports Cyvotor.IV
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 014_CyvotorIV's stock documents on their lines, run on the screens' own grids
''' without opening them: issued and received lines of a combine voucher pair up, costs follow the
''' edited column, and a transfer cannot leave and enter the same place.
''' </summary>
Public Class IVTests
    Implements IClassFixture(Of SqlServerFixture)
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    ''' <summary>
    ''' A designer control (a WithEvents property) of the form.
    ''' </summary>
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function
    Private Shared Function Run(ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        Return _Obj.GetType().GetMethod(_Name, _Flags).Invoke(_Obj, _Args)
    End Function
    ''' <summary>
    ''' Binds a table with the named columns and the given rows to a grid of the form.
    ''' </summary>
    Private Shared Function Lines(ByVal _Form As Form, ByVal _Grid As String, ByVal _Cols As String(), ParamArray _Rows()() As Object) As DataTable
        Dim _dt As New DataTable
        For Each _Col As String In _Cols
            _dt.Columns.Add(_Col, If(_Rows.Length > 0 AndAlso _Rows(0)(Array.IndexOf(_Cols, _Col)) IsNot Nothing, _Rows(0)(Array.IndexOf(_Cols, _Col)).GetType(), GetType(String)))
        Next
        For Each _Row As Object() In _Rows
            _dt.Rows.Add(_Row)
        Next
        Dim _dgv As JS_GridX = Member(_Form, _Grid)
        _dgv.DataSource = _dt
        Return _dt
    End Function

    <Fact>
    Public Sub Combine_EveryIssuedLineNeedsAReceivedLineWithTheSameOffset()
        Using _Form As New IV_frmCombine
            Dim _Handle As IntPtr = _Form.Handle
            Dim _Cols As String() = {"ItemID", "OffsetID"}
            _Form.GetType().GetField("_dtE", _Flags).SetValue(_Form, Lines(_Form, "dgvE", _Cols, New Object() {"A", 1}, New Object() {"B", 2}))
            Dim _dtI As DataTable = Lines(_Form, "dgvI", _Cols, New Object() {"C", 1})
            _Form.GetType().GetField("_dtI", _Flags).SetValue(_Form, _dtI)
            Assert.True(CBool(Run(_Form, "IsNoneIE")))
            Dim _dgvE As JS_GridX = Member(_Form, "dgvE")
            Assert.Equal("", _dgvE.Rows(0).ErrorText)
            Assert.NotEqual("", _dgvE.Rows(1).ErrorText)

            _dtI.Rows.Add("D", 2)
            Assert.False(CBool(Run(_Form, "IsNoneIE")))
        End Using
    End Sub

    <Fact>
    Public Sub Combine_AnEditedVoucherKeepsItsAutomaticNumber()
        Using _Form As New IV_frmCombine
            _Form.GetType().GetField("_Trans", _Flags).SetValue(_Form, New JS_Trans("IC"))
            Dim _DocID As JS_TextBox = Member(_Form, "txtDocumentID")
            _DocID.Text = "IC0001"
            _Form.Status = 3
            Assert.True(CBool(Run(_Form, "AutoID")))
            Assert.Equal("IC0001", _DocID.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Combine_ReceivedCostsFollowTheEditedColumn()
        Using _Form As New IV_frmCombine
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Lines(_Form, "dgvI", {"InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"}, New Object() {5D, 10D, 20D, 0D, 0D})
            Run(_Form, "AmtCalcI", "InvCost", 0)
            Assert.Equal(100D, CDec(_dt.Rows(0)("CostAmt")))
            Assert.Equal(10D, CDec(_dt.Rows(0)("VolCost")))

            _dt.Rows(0)("CostAmt") = 150D
            Run(_Form, "AmtCalcI", "CostAmt", 0)
            Assert.Equal(30D, CDec(_dt.Rows(0)("InvCost")))
            Assert.Equal(15D, CDec(_dt.Rows(0)("VolCost")))

            _dt.Rows(0)("VolQty") = 0D
            Run(_Form, "AmtCalcI", "InvCost", 0)
            Assert.Equal(150D, CDec(_dt.Rows(0)("CostAmt")))
            Assert.Equal(0D, CDec(_dt.Rows(0)("VolCost")))
        End Using
    End Sub

    <Fact>
    Public Sub TransferItem_RefusesALineThatLeavesAndEntersTheSamePlace()
        Using _Form As New IV_frmTransferItem
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Lines(_Form, "dgvDetail",
                {"ItemID", "StoreID1", "StoreID2", "LocationID1", "LocationID2", "Factor", "InvUMID", "VolUMID", "IsColor", "ColorID", "IsSize", "ItemSize", "InvAcctID1", "InvAcctID2", "InvQty", "VolQty"},
                New Object() {"A", "K1", "K1", "V1", "V1", 1D, "CAI", "CAI", False, "", False, 0, "156", "156", 2D, 2D})
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            Assert.False(CBool(Run(_Form, "RequiredCell")))
            Assert.NotEqual("", _dgv.Item("StoreID1", 0).ErrorText)

            _dt.Rows(0)("LocationID2") = "V2"
            Assert.True(CBool(Run(_Form, "RequiredCell")))

            _dt.Rows(0)("VolUMID") = "THUNG"
            Assert.False(CBool(Run(_Form, "RequiredCell")))
            Assert.NotEqual("", _dgv.Item("Factor", 0).ErrorText)
        End Using
    End Sub
End Class
