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

    ''' <summary>
    ''' The constructor points DataDirectory at the fixture's store and requires the connection
    ''' setup to return 0. It then sets the shared user, branch and admin flag that the forms read.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        ' Design mode is switched off so the forms run their runtime paths. Dispose sets it back
        ' to True after each test, because Common holds shared state.
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    <Fact>
    Public Sub GateOutLog_ListsTheChecksOfThePeriodsExportsOnly()
        ' Seeds two exports ('IE') and one receipt ('II') in CN01, each with an inspection log. X1
        ' also gets a second log dated 2020, so the report must show one XK1 row and must leave
        ' out N1.
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('X1', 'XK1', GETDATE(), 'IE', 'CN01'), " &
            "('X2', 'XK2', GETDATE(), 'IE', 'CN01'), ('N1', 'NK1', GETDATE(), 'II', 'CN01'); " &
            "INSERT INTO SC_tblInspectedLog (MRowID, Remarks, IsInSpected, CreatorID) VALUES ('X1', N'Đủ hàng', 1, 'ADMIN'), ('X2', N'Thiếu', 0, 'ADMIN'), ('N1', '', 1, 'ADMIN'); " &
            "INSERT INTO SC_tblInspectedLog (MRowID, IsInSpected, CreatorID, CreatedDate) VALUES ('X1', 1, 'ADMIN', '2020-01-01')"))
        Using _Form As New SC_rptInspectedLogE With {.MenuID = "SC01"}
            _Form.Show()
            ' The print handler is private, so it is found by reflection and invoked with a null
            ' sender. It fills the table named from JS_OutputName that is read below.
            GetType(SC_rptInspectedLogE).GetMethod("JS_ActionBar1_PrintClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
        End Using
        ' Documents starting with ME are filtered out, so the production issue seeded by the other
        ' test in the same store does not change this result.
        Dim _Rows As DataTable = Data.JS_fReturnDataTable("SELECT DocumentID, Remarks, IsInSpected FROM [z" & Common.JS_OutputName & "_SC_tmpInspectedLogE] WHERE DocumentID NOT LIKE 'ME%' ORDER BY DocumentID", False)
        ' Each row joins DocumentID, Remarks and IsInSpected with commas, so two rows give "XK1,Đủ
        ' hàng,True;XK2,Thiếu,False".
        Assert.Equal("XK1,Đủ hàng,True;XK2,Thiếu,False", String.Join(";", _Rows.AsEnumerable().Select(Function(r) String.Join(",", r.ItemArray))))
    End Sub

    <Fact>
    Public Sub GateOut_LoadsAProductionIssueByItsNumberAndConfirmsItsExit()
        ' Seeds production issue ME-T1 with two lines: 20 of VL-A and 30 of VL-B.
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO PM_tblProductionMExport (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID) VALUES ('ME1', 'ME-T1', GETDATE(), 'ME', 'CN01', 'XSX'); " &
            "INSERT INTO PM_tblProductionMExportDetail (RowID, MRowID, ItemID, StoreID, InvQty, iRow) VALUES ('ME1a', 'ME1', 'VL-A', 'K01', 20, 0), ('ME1b', 'ME1', 'VL-B', 'K01', 30, 1)"))
        Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Using _Form As New SC_frmExportInspected
            Common.AP_MainForm = _Form
            _Form.Show()
            ' Typing the issue number and running the private Validated handler loads its lines
            ' into dgvItem, checked as "VL-A 20, VL-B 30".
            CType(GetType(SC_frmExportInspected).GetProperty("txtBacode", _Flags).GetValue(_Form, Nothing), JS_TextBox).Text = "ME-T1"
            GetType(SC_frmExportInspected).GetMethod("txtBacode_Validated", _Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
            Dim _Items As DataTable = CType(GetType(SC_frmExportInspected).GetProperty("dgvItem", _Flags).GetValue(_Form, Nothing), JS_GridX).DataSource
            Assert.Equal("VL-A 20, VL-B 30", String.Join(", ", _Items.AsEnumerable().Select(Function(r) String.Format("{0} {1:0}", r("ItemID"), r("InvQty")))))
            ' Confirming with btnOK must set lblInspected to "ĐÃ XÁC NHẬN"; AP_MainForm is cleared
            ' afterwards.
            GetType(SC_frmExportInspected).GetMethod("btnOK_Click", _Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal("ĐÃ XÁC NHẬN", CType(GetType(SC_frmExportInspected).GetProperty("lblInspected", _Flags).GetValue(_Form, Nothing), Control).Text)
            Common.AP_MainForm = Nothing
        End Using
        ' Printing the gate report afterwards shows whether the confirmation was logged as an
        ' inspected ME-T1 row.
        Using _Form As New SC_rptInspectedLogE With {.MenuID = "SC01"}
            _Form.Show()
            GetType(SC_rptInspectedLogE).GetMethod("JS_ActionBar1_PrintClick", _Flags).Invoke(_Form, New Object() {Nothing, EventArgs.Empty})
        End Using
        Assert.Equal(1, Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & "_SC_tmpInspectedLogE] WHERE DocumentID = 'ME-T1' AND IsInSpected = 1", False).Rows.Count)
    End Sub
End Class
