Imports System.Reflection
Imports Cyvotor.IV
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 014_CyvotorIV's stock documents on their lines, run on the screens' own grids
''' without opening them: issued and received lines of a combine voucher pair up, costs follow the
''' edited column, and a transfer cannot leave and enter the same place; then the stock reports and the stock check of the
''' vouchers saved: the month's trial, the item ledger with a day's receipts before its issues, an issue refused beyond the
''' store's stock while a retail bill's line of any colour passes; and, on their screens, a stock count found again and printed,
''' and the confirmations of a saved receipt and issue.
''' </summary>
Public Class IVTests
    Implements IClassFixture(Of SqlServerFixture)
    ''' <summary>
    ''' Instance plus both visibility flags let reflection reach the forms' private controls,
    ''' handlers and fields as well as public ones; shared members are not matched.
    ''' </summary>
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' xUnit builds a new instance for each test, while the fixture is shared by the whole class,
    ''' so this setup runs again before every test.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        ' Points the AppDomain's DataDirectory at the fixture's store, so a connection string that
        ' names |DataDirectory| resolves there.
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        ' The connection setup must return 0 here; any other result fails the test before it
        ' starts.
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        ' These are shared globals. The vouchers saved below pass the same "ADMIN" creator and
        ' "CN01" branch, and the session rows name CN01 too.
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    ''' <summary>
    ''' A designer control (a WithEvents property) of the form.
    ''' </summary>
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        ' GetProperty returns Nothing for a name that does not match exactly, and the call then
        ' fails on GetValue, so a mistyped control name ends the test at once.
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function
    Private Shared Function Run(ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        ' Event handlers need their sender and event arguments passed in _Args. A Sub gives back
        ' Nothing, and a name with several overloads makes GetMethod throw.
        Return _Obj.GetType().GetMethod(_Name, _Flags).Invoke(_Obj, _Args)
    End Function
    ''' <summary>
    ''' Binds a table with the named columns and the given rows to a grid of the form.
    ''' </summary>
    Private Shared Function Lines(ByVal _Form As Form, ByVal _Grid As String, ByVal _Cols As String(), ParamArray _Rows()() As Object) As DataTable
        Dim _dt As New DataTable
        For Each _Col As String In _Cols
            ' Each column takes the type of the first row's value at that column's position, or
            ' String when there are no rows or that value is Nothing. For example, {"A", 1} gives
            ' ItemID as String and OffsetID as Integer, so rows added later must fit those types.
            _dt.Columns.Add(_Col, If(_Rows.Length > 0 AndAlso _Rows(0)(Array.IndexOf(_Cols, _Col)) IsNot Nothing, _Rows(0)(Array.IndexOf(_Cols, _Col)).GetType(), GetType(String)))
        Next
        For Each _Row As Object() In _Rows
            ' Values go into columns by position, in the order of _Cols.
            _dt.Rows.Add(_Row)
        Next
        ' The grid is bound here, but the table is not stored on the form; a caller that needs a
        ' form field set does it itself, as the combine test does for _dtE and _dtI.
        Dim _dgv As JS_GridX = Member(_Form, _Grid)
        _dgv.DataSource = _dt
        Return _dt
    End Function

    <Fact>
    Public Sub Combine_EveryIssuedLineNeedsAReceivedLineWithTheSameOffset()
        Using _Form As New IV_frmCombine
            ' Reading Handle makes the form create its window, so its grids are live controls
            ' whose rows and ErrorText can be read once their tables are bound. The variable
            ' itself is not used.
            Dim _Handle As IntPtr = _Form.Handle
            Dim _Cols As String() = {"ItemID", "OffsetID"}
            ' Issued lines A (offset 1) and B (offset 2) against a single received line C (offset
            ' 1), so offset 2 has no received partner.
            _Form.GetType().GetField("_dtE", _Flags).SetValue(_Form, Lines(_Form, "dgvE", _Cols, New Object() {"A", 1}, New Object() {"B", 2}))
            Dim _dtI As DataTable = Lines(_Form, "dgvI", _Cols, New Object() {"C", 1})
            _Form.GetType().GetField("_dtI", _Flags).SetValue(_Form, _dtI)
            ' IsNoneIE returns True while an issued line has no received line with the same
            ' OffsetID. Only the unmatched row gets an error text: A's offset 1 is matched by C,
            ' and B's offset 2 is not.
            Assert.True(CBool(Run(_Form, "IsNoneIE")))
            Dim _dgvE As JS_GridX = Member(_Form, "dgvE")
            Assert.Equal("", _dgvE.Rows(0).ErrorText)
            Assert.NotEqual("", _dgvE.Rows(1).ErrorText)

            ' Adding a row to the bound table gives offset 2 its partner D, so every issued offset
            ' is now matched and IsNoneIE turns False.
            _dtI.Rows.Add("D", 2)
            Assert.False(CBool(Run(_Form, "IsNoneIE")))
        End Using
    End Sub

    <Fact>
    Public Sub Combine_AnEditedVoucherKeepsItsAutomaticNumber()
        Using _Form As New IV_frmCombine
            ' AutoID reads _Trans, so it is set before AutoID is called.
            _Form.GetType().GetField("_Trans", _Flags).SetValue(_Form, New JS_Trans("IC"))
            Dim _DocID As JS_TextBox = Member(_Form, "txtDocumentID")
            _DocID.Text = "IC0001"
            ' Status 3 is the state this test gives an edited voucher; in that state AutoID
            ' returns True and leaves the typed number unchanged.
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
            ' AmtCalcI takes the edited column's name and the row index. Edited InvCost 20 with
            ' InvQty 5 gives CostAmt 5 × 20 = 100, and VolCost is that amount over VolQty: 100 /
            ' 10 = 10.
            Run(_Form, "AmtCalcI", "InvCost", 0)
            Assert.Equal(100D, CDec(_dt.Rows(0)("CostAmt")))
            Assert.Equal(10D, CDec(_dt.Rows(0)("VolCost")))

            _dt.Rows(0)("CostAmt") = 150D
            ' When the amount is the edited column, the unit costs are derived from it: InvCost =
            ' 150 / 5 = 30 and VolCost = 150 / 10 = 15.
            Run(_Form, "AmtCalcI", "CostAmt", 0)
            Assert.Equal(30D, CDec(_dt.Rows(0)("InvCost")))
            Assert.Equal(15D, CDec(_dt.Rows(0)("VolCost")))

            _dt.Rows(0)("VolQty") = 0D
            ' With VolQty 0, CostAmt is still InvQty × InvCost = 5 × 30 = 150, and VolCost is set
            ' to 0 rather than divided by zero.
            Run(_Form, "AmtCalcI", "InvCost", 0)
            Assert.Equal(150D, CDec(_dt.Rows(0)("CostAmt")))
            Assert.Equal(0D, CDec(_dt.Rows(0)("VolCost")))
        End Using
    End Sub

    <Fact>
    Public Sub TransferItem_RefusesALineThatLeavesAndEntersTheSamePlace()
        Using _Form As New IV_frmTransferItem
            Dim _Handle As IntPtr = _Form.Handle
            ' A line that leaves store K1, location V1 and enters the same store and location,
            ' with the same unit in both columns and factor 1.
            Dim _dt As DataTable = Lines(_Form, "dgvDetail",
                {"ItemID", "StoreID1", "StoreID2", "LocationID1", "LocationID2", "Factor", "InvUMID", "VolUMID", "IsColor", "ColorID", "IsSize", "ItemSize", "InvAcctID1", "InvAcctID2", "InvQty", "VolQty"},
                New Object() {"A", "K1", "K1", "V1", "V1", 1D, "CAI", "CAI", False, "", False, 0, "156", "156", 2D, 2D})
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            ' RequiredCell returns False and marks StoreID1 when both store and location are the
            ' same on each side.
            Assert.False(CBool(Run(_Form, "RequiredCell")))
            Assert.NotEqual("", _dgv.Item("StoreID1", 0).ErrorText)

            ' Same store but a different location passes, so only the store-and-location pair has
            ' to differ.
            _dt.Rows(0)("LocationID2") = "V2"
            Assert.True(CBool(Run(_Form, "RequiredCell")))

            ' With the location fixed, the second unit now differs from the first while the factor
            ' stays 1. This line is refused again, and the error text sits on Factor.
            _dt.Rows(0)("VolUMID") = "THUNG"
            Assert.False(CBool(Run(_Form, "RequiredCell")))
            Assert.NotEqual("", _dgv.Item("Factor", 0).ErrorText)
        End Using
    End Sub
    ''' <summary>
    ''' A receipt or issue of one line saved as its screen saves it: the line staged under a session, then the voucher.
    ''' </summary>
    Friend Shared Sub Voucher(ByVal _TransID As String, ByVal _Date As Date, ByVal _ItemID As String, ByVal _Qty As Decimal, ByVal _Cost As Decimal,
                              Optional ByVal _StoreID As String = "K25")
        ' One session id is passed to both procedures below; it is what ties the staged line to
        ' the voucher saved after it.
        Dim _Session As String = JS_NewID()
        ' Both units get the same quantity and cost with factor 1, and the amount is quantity ×
        ' cost. For example, 10 × 1000 = 10000, which is the ImpAmt the trial test expects.
        Data.JS_fExecuteNonQuery("IV_spIEInventoryDetailTmp_Save", {"@SRowID", "@SOMRowID", "@PPMRowID", "@PMMRowID", "@PMFRowID", "@ItemID", "@ColorID",
            "@ItemSize", "@StoreID", "@LocationID", "@Factor", "@InvQty", "@VolQty", "@PkgQty", "@InvCost", "@VolCost", "@CostAmt", "@InvAcctID", "@OffAcctID",
            "@JobID", "@CostID", "@ACode1ID", "@ACode2ID", "@ACode3ID", "@ACode4ID", "@ACode5ID", "@Remarks", "@iRow", "@SessionID"},
            {JS_NewID(), "", "", "", "", _ItemID, "", 0, _StoreID, "", 1D, _Qty, _Qty, 0D, _Cost, _Cost, _Qty * _Cost, "156", "331", "", "", "", "", "", "", "", "", 0, _Session}, True)
        ' DocumentID is the trans id followed by the item id, so "II" and "T25A" give "IIT25A".
        ' Later tests find vouchers by numbers built this way, such as IIT64A and IET25M.
        ' Throughout this class the trailing flag is True for stored-procedure calls and False for
        ' plain SQL.
        Data.JS_fExecuteNonQuery("IV_spIEInventory_Save", {"@MRowID", "@DocumentID", "@DocumentDate", "@MemoVN", "@MemoEG", "@OrglID", "@ObjectID", "@ProfileID",
            "@BranchID", "@TransID", "@TransporterID", "@IRSMRowID", "@DevName", "@DevAddress", "@DevShipper", "@DevReceiver", "@DevTruck", "@DevDriver", "@iData",
            "@iApp", "@iStatus", "@IsFixedCost", "@AutomaticText", "@SystemID", "@CreatorID", "@iSave", "@SessionID"},
            {JS_NewID(), _TransID & _ItemID, _Date, _TransID, "", "VND", "", "", "CN01", _TransID, "", "", "", "", "", "", "", "", 1, 2, 0, False, "", "", "ADMIN", 1, _Session}, True)
    End Sub

    <Fact>
    Public Sub StockTrial_TotalsTheReceiptAndTheIssueOfTheMonth()
        ' The item is stocked in K25, the store Voucher uses by default.
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID) VALUES ('T25A', N'Hàng T', 'CAI', 'CAI', 'K25', '156')")
        ' Ten received at 1000 and four issued, both dated inside the month range given to the
        ' report.
        Voucher("II", #3/2/2026#, "T25A", 10D, 1000D)
        Voucher("IE", #3/9/2026#, "T25A", 4D, 1000D)
        Dim _Session As String = JS_NewID()
        ' The report's session row names branch CN01, the branch the two vouchers were saved
        ' under.
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES (@S, 'BranchID', 'CN01')", {"@S"}, {_Session}, False)
        ' With OutputName "t25", the report's rows are read back from the table named "z" + "t25"
        ' + "_IV_tmpItemStoreTrial".
        Data.JS_fExecuteNonQuery("IV_rptItemStoreTrial", {"@SessionID", "@Date1", "@Date2", "@ItemID", "@iData", "@IsIT", "@iDetail", "@iGroup", "@OutputName"},
                                 {_Session, #3/1/2026#, #3/31/2026#, "T25A", 1, True, 0, 3, "t25"}, True)
        Dim _Trial As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zt25_IV_tmpItemStoreTrial]", False).Rows(0)
        Assert.Equal(10D, CDec(_Trial("ImpQty")))
        Assert.Equal(10000D, CDec(_Trial("ImpAmt")))
        Assert.Equal(4D, CDec(_Trial("ExpQty")))
        ' With no opening stock, the ending quantity is 10 − 4 = 6.
        Assert.Equal(6D, CDec(_Trial("EndQty")))
    End Sub

    <Fact>
    Public Sub ItemLedger_TakesADaysReceiptsBeforeItsIssues()
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID) VALUES ('T25C', N'Hàng V', 'CAI', 'CAI', 'K25', '156')")
        ' The issue's number (IET25C) comes before the receipt's (IIT25C), both of the same day.
        Voucher("IE", #4/9/2026#, "T25C", 3D, 100D)
        ' The receipt is also saved after the issue, so neither the number order nor the save
        ' order can account for the ledger putting II first.
        Voucher("II", #4/9/2026#, "T25C", 5D, 100D)
        Dim _Session As String = JS_NewID()
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES (@S, 'BranchID', 'CN01')", {"@S"}, {_Session}, False)
        Data.JS_fExecuteNonQuery("IV_rptItemStoreDetail", {"@SessionID", "@Date1", "@Date2", "@ItemID", "@iData", "@iDetail", "@iGroup", "@OutputName"},
                                 {_Session, #4/1/2026#, #4/30/2026#, "T25C", 1, 0, 3, "t25"}, True)
        ' Ordered by iRow, the first row has an empty TransID and a balance of 0 and opens the
        ' period. The running balance then goes 0 + 5 = 5 and 5 − 3 = 2; with the issue taken
        ' first it would pass through −3.
        Dim _Lines As DataRowCollection = Data.JS_fReturnDataTable("SELECT TransID, BalQty FROM [zt25_IV_tmpItemStoreDetail] ORDER BY iRow", False).Rows
        Assert.Equal({"", "II", "IE"}, _Lines.Cast(Of DataRow)().Select(Function(_Row) CStr(_Row("TransID"))).ToArray())
        Assert.Equal({0D, 5D, 2D}, _Lines.Cast(Of DataRow)().Select(Function(_Row) CDec(_Row("BalQty"))).ToArray())
        ' The stock card by colour and size (IVX83) runs its balance in the same order.
        Data.JS_fExecuteNonQuery("IV_rptColorSizeCard", {"@SessionID", "@Date1", "@Date2", "@ItemID", "@ColorID", "@IsSize", "@ItemSize1", "@ItemSize2",
            "@iDetail", "@iGroup", "@iData", "@OutputName"}, {_Session, #4/1/2026#, #4/30/2026#, "T25C", "%", False, 0, 0, 1, 3, 1, "t25"}, True)
        ' The colour-and-size card writes to its own output table under the same "zt25_" prefix
        ' and uses the same session.
        _Lines = Data.JS_fReturnDataTable("SELECT BalQty FROM [zt25_IV_tmpColorSizeCard] ORDER BY iRow", False).Rows
        Assert.Equal({0D, 5D, 2D}, _Lines.Cast(Of DataRow)().Select(Function(_Row) CDec(_Row("BalQty"))).ToArray())
    End Sub

    <Fact>
    Public Sub BalanceCheck_RefusesAnIssueBeyondTheStockOfTheStore()
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID) VALUES ('T25B', N'Hàng U', 'CAI', 'CAI', 'K25', '156')")
        Voucher("II", #3/2/2026#, "T25B", 5D, 100D)
        ' The issue's lines as IV_frmIEInventory's CheckItemBal stages them; 6 are asked of the 5 in store.
        Dim _Lines As New ALL.AP_ItemList With {.StoreID = "K25", .LocationID = "", .ItemID = "T25B", .ColorID = "", .ItemSize = 0, .InvQty = 6D, .VolQty = 6D}
        ' The line is added before the session, branch and voucher fields are set, and Save then
        ' stages it with those values.
        _Lines.RowAdd()
        _Lines.SessionID = JS_NewID() : _Lines.BranchID = "CN01" : _Lines.MRowID = "" : _Lines.iData = 1
        _Lines.Save()
        ' The check returns the lines that stock cannot cover. Single() fails unless exactly one
        ' comes back, and its BalQty carries the 5 the store holds against the 6 asked.
        Dim _Short As DataTable = Data.JS_fReturnDataTable("AP_spItemList_BalCheck", {"@SessionID", "@BranchID", "@MRowID", "@iData"}, {_Lines.SessionID, "CN01", "", 1}, True)
        Assert.Equal(5D, CDec(_Short.Rows.Cast(Of DataRow)().Single()("BalQty")))
        ' A retail bill's line (RM_frmSellingItem: colour ZZZ, any) counts the item's stock whatever its colour: 5 are there.
        Dim _Bill As New ALL.AP_ItemDetailBal With {.SessionID = JS_NewID(), .BranchID = "CN01", .MRowID = "", .iData = 1}
        ' The arguments are item, colour ZZZ, size 0, store K25, then 5 in each unit.
        _Bill.RowAdd("T25B", "ZZZ", 0, "K25", "", "", "", 5D, 5D)
        _Bill.Save()
        ' No rows back means no line is short: 5 asked against 5 in stock, whatever the colour.
        Assert.Equal(0, Data.JS_fReturnDataTable("AP_spItemDetailBal_BalCheck", {"@SessionID", "@BranchID", "@MRowID", "@iData"}, {_Bill.SessionID, "CN01", "", 1}, True).Rows.Count)
    End Sub

    ''' <summary>
    ''' A stock count (IST) saved on its screen with two lines is found by its number on the screen opened again, shows its
    ''' lines and prints them.
    ''' </summary>
    <Fact>
    Public Sub StockTaking_IsFoundOnTheReopenedScreenWithItsLinesAndPrintsThem()
        ' Both items and their store K26 belong to branch CN01, the user's branch.
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID) VALUES " &
                                 "('T25K', N'Hàng K', 'CAI', 'CAI', 'K26', '156'), ('T25L', N'Hàng L', 'CAI', 'CAI', 'K26', '156'); " &
                                 "INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID) VALUES ('K26', N'Kho K', 'CN01')")
        ' The screen is driven with design mode off, so its action bars respond.
        Running(AddressOf StockTakingSavedAndFound)
        ' Printing writes the lines to the table named "z" + Common.JS_OutputName +
        ' "_IV_tmpStockTakingDoc". Ordered by iRow, they come out as typed, with the quantities
        ' formatted without decimals.
        Assert.Equal({"T25K 5", "T25L 3"}, Data.JS_fReturnDataTable("SELECT ItemID, InvQty FROM [z" & Common.JS_OutputName & "_IV_tmpStockTakingDoc] ORDER BY iRow", False) _
                     .AsEnumerable().Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0")).ToArray())
    End Sub

    Private Shared Sub StockTakingSavedAndFound()
        Using _Form As IV_frmStockTaking = FATests.Open(Of IV_frmStockTaking)("IST")
            ' Add is pressed first, so the number and store are typed into a new document.
            FATests.Press(_Form, "JS_ActionBar1_AddClick")
            CType(Member(_Form, "txtDocumentID"), Control).Text = "KK25"
            CType(Member(_Form, "cmbStoreID"), Control).Text = "K26"
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            FATests.Press(_Form, "dgvDetail_Enter")
            For Each _Line As Object() In {New Object() {"T25K", 5D}, New Object() {"T25L", 3D}}
                ' The last grid row is the empty new row; each line is typed into it, and a fresh
                ' empty row follows once the line is validated.
                Dim _Row As Integer = _dgv.RowCount - 1
                _dgv.Item("ItemID", _Row).Value = _Line(0) : _dgv.Item("InvQty", _Row).Value = _Line(1)
                ' Setting Value in code does not raise CellValidated, so the handler is called
                ' directly for the ItemID cell, as the screen would call it after typing.
                Run(_Form, "dgvDetail_CellValidated", _dgv, New DataGridViewCellEventArgs(_dgv.Columns("ItemID").Index, _Row))
            Next
            ' Two typed lines plus the trailing empty row make three.
            Assert.Equal(3, _dgv.RowCount)
            FATests.Press(_Form, "JS_ActionBar1_SaveClick")
            ' Status 1 is the state this class expects after a successful save.
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        ' A second, fresh screen is used, so the count has to come back from storage rather than
        ' from the first form's memory.
        Using _Form As IV_frmStockTaking = FATests.Open(Of IV_frmStockTaking)("IST")
            Dim _List As JS_GridX = Member(_Form, "dgvList")
            _List.Find(New JS_SearchBarValue("DocumentID", "KK25"))
            Assert.Equal(1, _List.RowCount)
            ' Tab index 1 holds the detail grid. DoEvents lets the tab change's pending messages
            ' run before the grid is counted.
            CType(Member(_Form, "SuperTabControl1"), DevComponents.DotNetBar.SuperTabControl).SelectedTabIndex = 1
            Application.DoEvents()
            ' Two rows here, not three as on entry, because no empty new row follows the two
            ' lines.
            Assert.Equal(2, CType(Member(_Form, "dgvDetail"), JS_GridX).RowCount)
            ' Printing fills the output table that the test checks after the job ends.
            FATests.Print(_Form)
        End Using
    End Sub

    ''' <summary>
    ''' The confirmations that a saved receipt (IMI) and issue (IME) open from their Tiện ích read the voucher's lines and keep them.
    ''' </summary>
    <Fact>
    Public Sub Confirmations_OfASavedReceiptAndIssueKeepTheirLines()
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID) VALUES ('T25M', N'Hàng M', 'CAI', 'CAI', 'K25', '156')")
        Voucher("II", #5/2/2026#, "T25M", 10D, 100D)
        Voucher("IE", #5/9/2026#, "T25M", 4D, 100D)
        Running(Sub()
                    ' The receipt's confirmation runs under menu IMI and the issue's under IME,
                    ' and each opens on its own voucher.
                    For Each _Confirm As Form In New Form() {New IM_frmImportConfirm, New IM_frmExportConfirm}
                        Dim _Menu As String = If(TypeOf _Confirm Is IM_frmImportConfirm, "IMI", "IME")
                        ' The voucher's MRowID is looked up by its number ("II" or "IE" followed
                        ' by "T25M") and handed to the screen as both RowID and EntryID.
                        Dim _MRowID As String = Data.JS_fReturnDataTable("SELECT MRowID FROM IV_tblIEInventory WHERE DocumentID = @D", {"@D"},
                                                                         {If(_Menu = "IMI", "II", "IE") & "T25M"}, False).Rows(0)(0)
                        Using _Form As JS_Form = _Confirm
                            _Form.MenuAllow = New JS_MenuAllow(_Menu)
                            _Form.MenuRun = New JS_MenuRun With {.IsThrilldown = True, .ModuleID = "IV", .MenuID = _Menu, .RowID = _MRowID, .EntryID = _MRowID}
                            _Form.Show()
                            ' The order matters: activate, edit, the BC button, then save. Save is
                            ' pressed last so that it keeps what the earlier steps loaded.
                            For Each _Step As String In {"Me_Activated", "JS_ActionBar1_EditClick", "btnBC_Click", "JS_ActionBar1_SaveClick"}
                                FATests.Press(_Form, _Step)
                            Next
                            Assert.Equal(CByte(1), _Form.Status)
                        End Using
                    Next
                End Sub)
        ' Sorted by MenuID, IME comes before IMI. The kept quantities, 4 and 10, are those of the
        ' issue and receipt saved above.
        Assert.Equal({"IME T25M 4", "IMI T25M 10"}, Data.JS_fReturnDataTable("SELECT C.MenuID, D.ItemID, D.InvQty FROM IV_tblIEConfirm C INNER JOIN " &
            "IV_tblIEConfirmDetail D ON D.MRowID = C.MRowID ORDER BY C.MenuID", False).AsEnumerable().Select(Function(r) r(0) & " " & r(1) & " " &
            CDec(r(2)).ToString("0")).ToArray())
    End Sub

    ''' <summary>
    ''' A saved receipt (II) edited on its screen, its new quantity still being typed in the cell when the bar's Lưu is
    ''' pressed: the save goes through with the new quantity and amount.
    ''' </summary>
    <Fact>
    Public Sub Receipt_SavedWithItsQuantityStillInEditKeepsTheNewQuantity()
        ' The profile II64 belongs to trans II, so it can be chosen on the receipt edited below;
        ' store K64 is in branch CN01.
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID) VALUES ('T64A', N'Hàng Q', 'CAI', 'CAI', 'K64', '156'); " &
                                 "INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID) VALUES ('K64', N'Kho Q', 'CN01'); " &
                                 "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID) VALUES ('II64', N'Nhập kho', 'II', 'VND')")
        Voucher("II", #6/2/2026#, "T64A", 10D, 40000D, "K64")
        ' An admin passes the menu check, which the assert below confirms before the screen opens.
        Common.JS_IsAdmin = True
        Dim _Allow As New JS_MenuAllow("II")
        Assert.True(_Allow.Allow())
        ' A fresh JS_DateLocked is set before the screen opens and saves the edited receipt.
        Common.AP_DateLocked = New JS_DateLocked
        Running(Sub()
                    Using _Form As New IV_frmIEInventory With {.MenuAllow = _Allow}
                        _Form.Show()
                        Application.DoEvents()
                        CType(Member(_Form, "dgvList"), JS_GridX).Find(New JS_SearchBarValue("DocumentID", "IIT64A"))
                        FATests.Press(_Form, "JS_ActionBar1_EditClick")
                        CType(Member(_Form, "cmbProfileID"), JS_ComboEx).Text = "II64"
                        Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
                        ' The quantity cell is put into edit and given 12 in its editing control,
                        ' but the edit is not committed before Save is clicked.
                        _dgv.CurrentCell = _dgv.Item("InvQty", 0)
                        _dgv.BeginEdit(True)
                        _dgv.EditingControl.Text = "12"
                        ' The action bar's own click handler is called, as pressing Lưu would call
                        ' it, while the cell is still in edit.
                        Run(Member(_Form, "JS_ActionBar1"), "btnSave_Click", Nothing, EventArgs.Empty)
                        Application.DoEvents()
                        Assert.Equal(CByte(1), _Form.Status)
                    End Using
                End Sub)
        ' The new amount is 12 × 40000 = 480000, so the typed quantity reached the save and the
        ' amount was worked out again from it.
        Assert.Equal({"12 480000"}, Data.JS_fReturnDataTable("SELECT D.InvQty, D.CostAmt FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory M ON " &
            "M.MRowID = D.MRowID WHERE M.DocumentID = 'IIT64A'", False).AsEnumerable().Select(Function(r) CDec(r(0)).ToString("0") & " " & CDec(r(1)).ToString("0")).ToArray())
    End Sub

    ''' <summary>A job run as the program runs it, its action bars working (not in design mode).</summary>
    Private Shared Sub Running(ByVal _Job As Action)
        ' Design mode is turned off only for the job. Finally turns it back on even when the job
        ' fails, so the tests that follow see design mode on.
        Common.JS_IsDesignMode = False
        Try
            _Job()
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    ''' <summary>
    ''' On the issue's confirmation, a quantity cleared while the factor is edited makes the calculation fail; the quantity
    ''' typed next still gives its converted quantity.
    ''' </summary>
    <Fact>
    Public Sub ExportConfirm_AQuantityTypedAfterAFailedCalculationIsStillConverted()
        Using _Form As New IM_frmExportConfirm
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Lines(_Form, "dgvDetail", {"ItemID", "InvUMID", "VolUMID", "IsFixedFactor", "Factor", "InvQty", "VolQty"},
                                         New Object() {"T71A", "CAI", "CAI", False, 1D, 2D, 2D})
            ' Status 3 is the state this test gives the screen while a line is being edited.
            _Form.Status = 3
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            _dgv.CurrentCell = _dgv.Item("InvQty", 0)
            _dt.Rows(0)("InvQty") = DBNull.Value
            ' Record.Exception catches whatever the Factor change throws while InvQty is empty, so
            ' the test goes on past the failed calculation.
            Record.Exception(Sub() Run(_Form, "dgvDetail_CellValueChanged", _dgv, New DataGridViewCellEventArgs(_dgv.Columns("Factor").Index, 0)))
            _dt.Rows(0)("InvQty") = 4D
            ' 4 with factor 1 gives VolQty 4, so the failure left nothing that stops the next
            ' calculation.
            Run(_Form, "dgvDetail_CellValueChanged", _dgv, New DataGridViewCellEventArgs(_dgv.Columns("InvQty").Index, 0))
            Assert.Equal(4D, CDec(_dt.Rows(0)("VolQty")))
        End Using
    End Sub

    ''' <summary>
    ''' The order list of the request's order picker read again: the items of the orders picked before are no longer
    ''' offered, so OK saves none of them.
    ''' </summary>
    <Fact>
    Public Sub RequestOrderPicker_ReadingTheOrdersAgainClearsTheirEarlierItems()
        Using _Form As New IV_frmIERequiredPOS With {.IVTransID = "IE", .BranchID = "CN01"}
            Dim _Handle As IntPtr = _Form.Handle
            ' Me_Load is called by hand, because the handle alone does not raise Load.
            Run(_Form, "Me_Load", Nothing, EventArgs.Empty)
            Dim _Items As New DataTable
            _Items.Columns.Add("Selected", GetType(Boolean)) : _Items.Columns.Add("PODRowID") : _Items.Columns.Add("InvQty", GetType(Decimal))
            _Items.Rows.Add(True, "T71P", 3D)
            Dim _Detail As BindingSource = _Form.GetType().GetField("bdsDetail", _Flags).GetValue(_Form)
            ' One selected order line stands in the bindingsource that the screen's detail grid
            ' reads.
            _Detail.DataSource = _Items
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            _dgv.DataSource = _Detail
            Assert.Equal(1, _dgv.RowCount)
            ' Reading the order list again leaves the detail grid with no rows, so nothing picked
            ' earlier is left to save.
            Run(_Form, "btnList_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, _dgv.RowCount)
        End Using
    End Sub

    ''' <summary>
    ''' Two transfers listed, the list sorted on its number's header newest first, the later one chosen and Sao chép
    ''' pressed: the screen shows the copy of that one, and the listed transfers keep their own rows.
    ''' </summary>
    <Fact>
    Public Sub TransferItem_CopyOfADocumentChosenInASortedListIsThatDocument()
        Data.JS_fExecuteNonQuery("INSERT INTO IV_tblTransferItem (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, BranchID, ITBranchID, MemoVN, CreatorID) " &
            "VALUES ('TC71A', 'S71A', 'TC71A', '2026-07-01', '2026/07', 'IT', 'CN01', 'CN01', N'Chuyển A', 'ADMIN'), " &
            "('TC71B', 'S71B', 'TC71B', '2026-07-02', '2026/07', 'IT', 'CN01', 'CN01', N'Chuyển B', 'ADMIN')")
        Running(Sub()
                    Using _Form As IV_frmTransferItem = FATests.Open(Of IV_frmTransferItem)("IT")
                        Dim _List As JS_GridX = Member(_Form, "dgvList")
                        _List.Find(New JS_SearchBarValue("DocumentID", "TC71"))
                        ' Sorting DocumentID newest first puts TC71B in row 0 even though it was
                        ' inserted second.
                        _List.Sort(_List.Columns("DocumentID"), System.ComponentModel.ListSortDirection.Descending)
                        _List.CurrentCell = _List.Item("DocumentID", 0)
                        Assert.Equal("TC71B", CStr(_List.Item("DocumentID", 0).Value))
                        ' The Add button is reached through the action bar's own control, and its
                        ' sub items hold the copy command.
                        Dim _Add As DevComponents.DotNetBar.BaseItem = Member(Member(_Form, "JS_ActionBar1"), "btnAdd")
                        ' Single() fails unless exactly one sub item is tagged "Copy"; its click
                        ' is raised by invoking OnClick.
                        Run(_Add.SubItems.Cast(Of DevComponents.DotNetBar.BaseItem)().Single(Function(_Item) "Copy".Equals(_Item.Tag)), "OnClick")
                        ' The copy shows the chosen document's number, TC71B, and not TC71A.
                        Assert.Equal("TC71B", CType(Member(_Form, "txtDocumentID"), Control).Text)
                        Dim _bds As BindingSource = Member(_Form, "bds")
                        ' The copy is a new row in the form's bindingsource.
                        Assert.Equal(DataRowState.Added, CType(_bds.Current, DataRowView).Row.RowState)
                        ' Setting the added copy aside, the remaining rows must be exactly the two
                        ' listed transfers, so copying did not overwrite either one.
                        Assert.Equal({"TC71A", "TC71B"}, _bds.Cast(Of DataRowView)().Where(Function(_Row) _Row.Row.RowState <> DataRowState.Added) _
                                     .Select(Function(_Row) CStr(_Row("MRowID"))).OrderBy(Function(_ID) _ID).ToArray())
                    End Using
                End Sub)
    End Sub

    ''' <summary>
    ''' A transfer's line whose quantity is cleared cannot be worked out; typed again, 3 of them, the line is: 6 in the
    ''' second unit (factor 2) and 30 in amount (cost 10).
    ''' </summary>
    <Fact>
    Public Sub TransferItem_LineIsWorkedOutAgainAfterItsQuantityWasCleared()
        Using _Form As New IV_frmTransferItem
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Lines(_Form, "dgvDetail", {"ItemID", "IsDimension", "InvUMID", "VolUMID", "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"},
                                         New Object() {"A", True, "CAI", "CAI", 2D, 1D, 2D, 10D, 5D, 10D})
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            ' Status 2 is the state this test gives the screen before it edits the quantity.
            _Form.Status = 2
            _dgv.CurrentCell = _dgv.Item("InvQty", 0)
            ' Clearing the quantity makes the line's calculation throw, and the assert expects
            ' that.
            Assert.ThrowsAny(Of Exception)(Sub() _dgv.Item("InvQty", 0).Value = DBNull.Value)
            ' Retyping 3 works the line out again: VolQty 3 × factor 2 = 6, and CostAmt 3 ×
            ' InvCost 10 = 30.
            _dgv.Item("InvQty", 0).Value = 3D
            Assert.Equal(6D, CDec(_dt.Rows(0)("VolQty")))
            Assert.Equal(30D, CDec(_dt.Rows(0)("CostAmt")))
        End Using
    End Sub
End Class
