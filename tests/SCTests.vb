Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.SC
Imports Xunit

''' <summary>
''' The gate-control report of 010 (SC_rptInspectedLogE) against the SQL Server stand-in: the checks of the goods
''' that left through the gate, as its print button runs them.
''' </summary>
Public Class SCTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    <Fact>
    Public Sub GateOutLog_ListsTheChecksOfThePeriodsExportsOnly()
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('X1', 'XK1', GETDATE(), 'IE', 'CN01'), " &
            "('X2', 'XK2', GETDATE(), 'IE', 'CN01'), ('N1', 'NK1', GETDATE(), 'II', 'CN01'); " &
            "INSERT INTO SC_tblInspectedLog (MRowID, Remarks, IsInSpected, CreatorID) VALUES ('X1', N'Đủ hàng', 1, 'ADMIN'), ('X2', N'Thiếu', 0, 'ADMIN'), ('N1', '', 1, 'ADMIN'); " &
            "INSERT INTO SC_tblInspectedLog (MRowID, IsInSpected, CreatorID, CreatedDate) VALUES ('X1', 1, 'ADMIN', '2020-01-01')"))
        Using _Form As New SC_rptInspectedLogE With {.MenuID = "SC01"}
            _Form.Show()
            GetType(SC_rptInspectedLogE).GetMethod("JS_ActionBar1_PrintClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
        End Using
        Dim _Rows As DataTable = Data.JS_fReturnDataTable("SELECT DocumentID, Remarks, IsInSpected FROM [z" & Common.JS_OutputName & "_SC_tmpInspectedLogE] ORDER BY DocumentID", False)
        Assert.Equal("XK1,Đủ hàng,True;XK2,Thiếu,False", String.Join(";", _Rows.AsEnumerable().Select(Function(r) String.Join(",", r.ItemArray))))
    End Sub
End Class
