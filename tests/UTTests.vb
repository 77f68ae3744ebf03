Imports System.IO
Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.UT
Imports Xunit

''' <summary>
''' 033_CyvotorUT against the SQL Server stand-in, through its screens' own code: purchases and sales imported from
''' workbooks (written through the Excel stand-in, read through the OLE DB one as JS_frmImport reads a ticked sheet),
''' the closing stock they leave, a stock receipt through the import dialog itself, issues, transfers and production
''' norms, and the audit and alert logs.
''' </summary>
Public Class UTTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test. It points the
    ''' data layer at the fixture's store and signs in as the administrator of branch CN01.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        ' ADO.NET substitutes the AppDomain's DataDirectory value for |DataDirectory| in
        ' connection strings, so such a path resolves to the fixture's store folder.
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        ' The connection must be set up before any screen or query runs; if the call's result is
        ' not 0, the test stops here.
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        ' These session globals are read by every screen and stored procedure the tests drive. The
        ' audit test switches JS_UserID and sets it back itself.
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        ' Dispose sets this back to True after each test.
        Common.JS_IsDesignMode = False
        ' A save's alert shows at the foot of the main form.
        Common.AP_MainForm = New Form
    End Sub

    ''' <summary>
    ''' Undoes the constructor's global changes once each test ends, so no test inherits another's
    ''' main form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
        ' The form is disposed and then cleared, so the next constructor's New Form is the only
        ' one alive.
        Common.AP_MainForm.Dispose()
        Common.AP_MainForm = Nothing
    End Sub

    ''' <summary>
    ''' Instance members, public or not. Shared methods are not found with these flags.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>A handler of the form, or of the screen it is made from (UT_frmImportIE, IT and PN are UT_frmImportII's).</summary>
    Private Shared Sub Invoke(ByVal _Form As Object, ByVal _Name As String, ByVal ParamArray _Args() As Object)
        ' Starts at the runtime type and climbs BaseType until a type declares the handler. If no
        ' type in the chain has it, BaseType becomes Nothing and the next GetMethod call throws.
        Dim _Type As Type = _Form.GetType()
        While _Type.GetMethod(_Name, Flags) Is Nothing
            _Type = _Type.BaseType
        End While
        ' An empty ParamArray is passed as Nothing, which MethodInfo.Invoke takes for a
        ' parameterless handler. Press and the save click pass their sender and EventArgs as two
        ' arguments.
        _Type.GetMethod(_Name, Flags).Invoke(_Form, If(_Args.Length = 0, Nothing, _Args))
        ' Lets any messages the handler posted run before the test reads the screen or the
        ' database.
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        ' Callers index (0)(0) straight away, so a query that returns no row makes the test throw
        ' rather than fail an assertion.
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    ''' <summary>A workbook of one sheet: the header, then the lines.</summary>
    Private Shared Function Workbook(ByVal _Sheet As String, ByVal _Header() As String, ByVal ParamArray _Lines()() As Object) As String
        ' The GUID in "N" form is 32 hex digits with no hyphens, so two workbooks with the same
        ' sheet name in one test never share a file.
        Dim _Path As String = Path.Combine(Path.GetTempPath(), _Sheet & "-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' Late-bound COM automation: every member call on _Excel below is resolved at run time.
        Dim _Excel As Object = CreateObject("Excel.Application")
        _Excel.Workbooks.Add()
        ' The sheet takes the menu ID as its name because Import reads the table "<MenuID>$", the
        ' OLE DB name of a worksheet.
        _Excel.Sheets(1).Name = _Sheet
        ' The loop runs column by column. The header goes in row 1 and line r in row r + 2, so
        ' _Lines(1)(6) = 99 lands in cell (3, 7). Each line needs at least as many items as the
        ' header.
        For c As Integer = 0 To _Header.Length - 1
            _Excel.Cells(1, c + 1) = _Header(c)
            For r As Integer = 0 To _Lines.Length - 1
                _Excel.Cells(r + 2, c + 1) = _Lines(r)(c)
            Next
        Next
        _Excel.ActiveWorkbook.SaveAs(_Path)
        Return _Path
    End Function

    ''' <summary>The import screen as its Add leaves it after the sheet is read, then saved with the profile.</summary>
    Private Shared Sub Import(Of T As {JS_Form, New})(ByVal _MenuID As String, ByVal _Workbook As String, ByVal _ProfileID As String)
        ' The sheet is read into the import's store under the menu ID, and the call must report
        ' success before the screen is opened.
        Assert.True(IELib.JS_sDataImportFromExcel(_Workbook, _MenuID & "$", _MenuID))
        Save(Of T)(_MenuID, _ProfileID)
    End Sub

    Private Shared Sub Save(Of T As {JS_Form, New})(ByVal _MenuID As String, ByVal _ProfileID As String)
        ' MenuAllow is set before Show, so the screen's Load already knows its menu.
        Using _Form As New T With {.MenuAllow = New JS_MenuAllow(_MenuID)}
            _Form.Show()
            ' Pumps messages so that Load has filled the screen before its handlers are invoked.
            Application.DoEvents()
            ' The screen's Excel handler takes in the rows that JS_sDataImportFromExcel read.
            Invoke(_Form, "Excel")
            ' Find(...)(0) throws if the combo is absent. The profile chosen here supplies the
            ' accounts and the currency the saved documents use.
            CType(_Form.Controls.Find("cmbProfileID", True)(0), JS_ComboEx).Text = _ProfileID
            ' The save handler is invoked directly, with Nothing as its sender.
            Invoke(_Form, "JS_ActionBar1_SaveClick", Nothing, EventArgs.Empty)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseAndSaleImports_StoreTheDocumentsOfThePeriodAndLeaveTheirDifferenceInStock()
        ' Seeds the catalogues both imports need. Profile PI01 carries VAT account 1331. Profile
        ' SI01 gets 131 as AcctID1, then 632 and 511 through the UPDATE, and the revenue assertion
        ' below checks 511 against 131.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemGrpList (ItemGrpID, ItemGrpName) VALUES ('NVL', N'Vật liệu'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, ItemGrpID, InvUMID, InvAcctID) VALUES ('VT01', N'Vật tư', 'NVL', 'KG', '152'); " &
            "INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID) VALUES ('K01', N'Kho', 'CN01'); " &
            "INSERT INTO CF_tblVATList (VATID, VATName, VATPer) VALUES ('10', '10%', 10); " &
            "INSERT INTO CF_tblObjectList (ObjectID, ObjectName, DebtPayAcctID) VALUES ('NCC', N'Nhà cung cấp', '331'); " &
            "INSERT INTO CF_tblAccountList (AccountID, AccountName, IsDebt) VALUES ('331', N'Phải trả', 1); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, AcctID1, VATAcctID) VALUES ('PI01', N'Mua', 'PI', NULL, '1331'), ('SI01', N'Bán', 'SI', '131', NULL); " &
            "UPDATE AP_tblProfileList SET AcctID2 = '632', AcctID3 = '511' WHERE ProfileID = 'SI01'"))
        ' The purchase and sale sheets share these columns. Only column 7 changes, from cost to
        ' unit price and back.
        Dim _Header() As String = {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvCost", "VATID"}
        ' PN01 is dated today: 10 × 1500. PN02 is dated a year back, outside the screen's period,
        ' so it must not be stored.
        Import(Of UT_frmImportPI)("UPI", Workbook("UPI", _Header, New Object() {"PN01", Today, "NCC", "Mua", "VT01", "K01", 10, 1500, "10"},
                                                      New Object() {"PN02", Today.AddYears(-1), "NCC", "Năm trước", "VT01", "K01", 99, 1, Nothing}), "PI01")
        ' A sale sheet carries a selling price per unit instead of a cost.
        _Header(7) = "InvUnit"
        Import(Of UT_frmImportSI)("USI", Workbook("USI", _Header, New Object() {"BH01", Today, "KH", "Bán", "VT01", "K01", 3, 2500, "10"}), "SI01")

        ' Only the documents dated in the screen's period (this month) are taken, each with its lines' amounts and VAT, the
        ' supplier's payable account, and posted as the purchase screen posts: its stock receipt and its payable with the VAT.
        Dim _Bought As DataRowCollection = Rows("SELECT M.DocumentID, M.TransID, M.DebtAcctID, D.BaseAmtBefVAT, D.BaseAmtVAT FROM PI_tblPurchasingItem M " &
                                                "INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = M.MRowID")
        ' Only PN01's single line joins; PN02 left nothing behind.
        Assert.Equal(1, _Bought.Count)
        Assert.Equal("PN01", _Bought(0)("DocumentID"))
        Assert.Equal("331", _Bought(0)("DebtAcctID"))
        ' 10 × 1500 = 15000 before VAT, and 10% VAT on it is 1500.
        Assert.Equal(15000D, CDec(_Bought(0)("BaseAmtBefVAT")))
        Assert.Equal(1500D, CDec(_Bought(0)("BaseAmtVAT")))
        ' The stock receipt posted with SystemID PI carries the same 15000 as cost.
        Assert.Equal(15000D, CDec(Rows("SELECT SUM(D.CostAmt) FROM IV_tblIEInventory M INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = M.MRowID " &
                                      "WHERE M.DocumentID = 'PN01' AND M.SystemID = 'PI'")(0)(0)))
        ' The payable is 15000 + 1500 = 16500, on 331, the DebtPayAcctID of supplier NCC.
        Assert.Equal(16500D, CDec(Rows("SELECT BaseAmt FROM DM_tblDebtList WHERE DocumentID = 'PN01' AND DebtAcctID = '331'")(0)(0)))
        ' 3 × 2500 = 7500.
        Assert.Equal(7500D, CDec(Rows("SELECT D.BaseAmtBefVAT FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem M ON M.MRowID = D.MRowID " &
                                      "WHERE M.DocumentID = 'BH01'")(0)(0)))
        ' The sale books its revenue on the profile's account, as a sale saved on its screen does.
        Assert.Equal(7500D, CDec(Rows("SELECT SUM(D.Credit) FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID " &
                                      "WHERE G.DocumentID = 'BH01' AND D.AccountID = '511' AND D.OffsetID = '131'")(0)(0)))
        ' The sheet read again names the stored document as a duplicate.
        _Header(7) = "InvCost"
        ' A one-line sheet carrying PN01 again is read but never saved. It only feeds the
        ' duplicate check below.
        Assert.True(IELib.JS_sDataImportFromExcel(Workbook("UPI", _Header, New Object() {"PN01", Today, "NCC", "", "VT01", "K01", 1, 1, ""}), "UPI", "UPI"))
        ' Loads the import's working data for this session's output name.
        Data.JS_fReturnDataTable("UT_spImportPI_Load", {"IsDetail", "@OutputName"}, {0, Common.JS_OutputName}, True)
        ' The duplicate check returns the stored document numbers that the sheet repeats; the
        ' first row names PN01.
        Assert.Equal("PN01", Data.JS_fReturnDataTable("UT_spImportPI_Dup", {"@OutputName"}, {Common.JS_OutputName}, True).Rows(0)(0))

        ' The closing-stock report under menu UY11 reads the stock that both imports left.
        Using _Report As New IV_rptItemStoreEnd02C With {.MenuAllow = New JS_MenuAllow("UY11")}
            _Report.Show()
            Application.DoEvents()
            ' The branch and store selectors store their choice under the report's RowID. The run
            ' passes that RowID as its SessionID, so the choices and the run stay tied together.
            For Each _Select As String In {"AP_BranchSelect1", "CF_StoreSelect1"}
                Assert.True(CallByName(_Report.Controls.Find(_Select, True)(0), "Save", CallType.Method, _Report.RowID))
            Next
            ' The item-group selector stores through SaveN rather than Save.
            Assert.True(CallByName(_Report.Controls.Find("CF_ItemGrpSelect1", True)(0), "SaveN", CallType.Method, _Report.RowID))
            ' RunSP is private, so it is reached through reflection. It runs up to today with
            ' ItemID "%".
            Assert.True(CBool(_Report.GetType().GetMethod("RunSP", Flags).Invoke(_Report, New Object() {
                New JS_MenuRun With {.SessionID = _Report.RowID, .Date2 = Today, .ItemID = "%"}})))
        End Using
        ' The report writes to a table named from the session's output name, so the name is built
        ' at run time and bracketed.
        Dim _Stock As DataRow = Rows("SELECT StoreID, EndQty, EndAmt FROM [z" & Common.JS_OutputName & "_IV_tmpItemStoreEnd02C]")(0)
        Assert.Equal("K01", _Stock("StoreID"))
        ' 10 bought − 3 sold = 7. PN02's 99 was never stored, so it does not count.
        Assert.Equal(7D, CDec(_Stock("EndQty")))
    End Sub

    <Fact>
    Public Sub SaleImport_WithAProfileWithoutCurrency_TakesTheBaseCurrencyAtRateOneAndItsDateAsInvoiceDate()
        ' A profile saved on APF without a Nguyên tệ holds '', which SI refuses to save a document with.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID) VALUES ('SI08', N'Bán', 'SI', '')"))
        ' The sheet is read and saved under SI08, whose currency is the empty string.
        Import(Of UT_frmImportSI)("USI", Workbook("USI", {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvUnit", "VATID"},
                                                  New Object() {"BH08", Today, "KH", "Bán", "VT08", "K08", 1, 1000, ""}), "SI08")
        Dim _Sale As DataRow = Rows("SELECT OrglID, OrglRate, InvDate FROM SI_tblSellingItem WHERE DocumentID = 'BH08'")(0)
        ' The empty currency gives way to VND at rate 1.
        Assert.Equal("VND", _Sale("OrglID"))
        Assert.Equal(1D, CDec(_Sale("OrglRate")))
        ' SI shows and saves the invoice date as it is stored.
        Assert.Equal(Today, CDate(_Sale("InvDate")).Date)
    End Sub

    <Fact>
    Public Sub SaleImport_LinesPassTheStockCheckOfSIsSave()
        ' A receipt of 5 VT09 into K09, with an empty colour and size 0, gives the sale of 4 below
        ' enough stock to pass the check.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID) VALUES ('SI09', N'Bán', 'SI'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, InvAcctID) VALUES ('VT09', N'Hàng', 'CAI', 'CAI', '156'); " &
            "INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('UT-NK9', 'UT-NK9', '2026-12-01', 'II', 'CN01'); " &
            "INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, iRow) VALUES ('UT-NK9.1', 'UT-NK9', 'VT09', '', 0, 'K09', 5, 1)"))
        Import(Of UT_frmImportSI)("USI", Workbook("USI", {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvUnit", "VATID"},
                                                  New Object() {"BH09", Today, "KH", "Bán", "VT09", "K09", 4, 1000, ""}), "SI09")
        ' BH09 opened on SI: the check Lưu makes of its lines reads each line's colour as text, as the lines SI adds carry it.
        Using _SI As New SI.SI_frmSellingItem
            ' Exactly one row must match BH09.
            Assert.Equal(1, Found(_SI, "SI", "BH09").RowCount)
            ' Index 1 is the second tab, where the document's lines show.
            CType(_SI.Controls.Find("SuperTabControl1", True)(0), DevComponents.DotNetBar.SuperTabControl).SelectedTabIndex = 1
            ' CheckItemBal is private and returns True when the lines pass the stock check.
            Assert.True(CBool(GetType(SI.SI_frmSellingItem).GetMethod("CheckItemBal", Flags).Invoke(_SI, Nothing)))
        End Using
    End Sub

    <Fact>
    Public Sub SaleImport_WithAProfileInAForeignCurrency_TakesItsRateAndKeepsItsPricesWhenSIChangesTheRate()
        ' USD's rate is 25000, and the profile and item used by BH07 are seeded in the same batch.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblForgList (ForgID, ForgName, ToDayRate) VALUES ('USD', N'Đô la Mỹ', 25000); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID) VALUES ('SI07', N'Bán', 'SI', 'USD'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, InvAcctID) VALUES ('VT07', N'Hàng', 'CAI', 'CAI', '156')"))
        Import(Of UT_frmImportSI)("USI", Workbook("USI", {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvUnit", "VATID"},
                                                  New Object() {"BH07", Today, "KH", "Bán", "VT07", "K07", 2, 10, ""}), "SI07")
        ' 2 × 10 dollars × 25000 = 500000 in the base currency.
        Assert.Equal(500000D, CDec(Rows("SELECT D.BaseAmtBefVAT FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem M ON M.MRowID = D.MRowID " &
                                        "WHERE M.DocumentID = 'BH07'")(0)(0)))
        ' BH07 on SI, Sửa and a new rate: the line keeps its price in dollars and its amount follows the rate.
        Common.AP_DateLocked = New JS_DateLocked
        Using _SI As New SI.SI_frmSellingItem
            Found(_SI, "SI", "BH07")
            ' Sửa is invoked with the screen as its sender, before the rate is changed.
            Invoke(_SI, "JS_ActionBar1_EditClick", _SI, EventArgs.Empty)
            ' Setting the rate to 24000 triggers the screen's own recalculation of the lines.
            CType(_SI.Controls.Find("nudOrglRate", True)(0), JS_NumericUpDown).Value = 24000
            Dim _Lines As DataGridView = CType(_SI.Controls.Find("dgvDetail", True)(0), DataGridView)
            ' The price stays 10 dollars, while the amount follows the new rate: 2 × 10 × 24000 =
            ' 480000.
            Assert.Equal(10D, CDec(_Lines("InvUnit", 0).Value))
            Assert.Equal(480000D, CDec(_Lines("BaseAmtBefDisc", 0).Value))
        End Using
    End Sub

    <Fact>
    Public Sub SaleImport_InACurrencyWhoseRateIsNotMultiplied_BooksTheAmountsDividedByTheRateAsSIDoes()
        ' CFF with 'Nhân tỷ giá' unticked: SI's Orgl2Base divides by the rate.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblForgList (ForgID, ForgName, ToDayRate, IsMultiply) VALUES ('EUR', N'Euro', 4, 0); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID) VALUES ('SI06', N'Bán', 'SI', 'EUR'); " &
            "INSERT INTO CF_tblVATList (VATID, VATName, VATPer) VALUES ('UT10', '10%', 10)"))
        Import(Of UT_frmImportSI)("USI", Workbook("USI", {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvUnit", "VATID"},
                                                  New Object() {"BH06", Today, "KH", "Bán", "VT06", "K06", 2, 1000, "UT10"}), "SI06")
        Dim _Line As DataRow = Rows("SELECT D.BaseAmtBefVAT, D.BaseAmtVAT FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem M ON M.MRowID = D.MRowID " &
                                    "WHERE M.DocumentID = 'BH06'")(0)
        ' 2 × 1000 = 2000, divided by 4 is 500, and 10% VAT on it is 50. The arrays are compared
        ' element by element.
        Assert.Equal({500D, 50D}, {CDec(_Line("BaseAmtBefVAT")), CDec(_Line("BaseAmtVAT"))})
    End Sub

    ''' <summary>Clicks a button of the form's action bar as the user does: a greyed one does nothing.</summary>
    Private Shared Sub Press(ByVal _Form As Form, ByVal _Text As String)
        ' The button strip is the first ToolStrip inside the action bar control.
        Dim _Bar As ToolStrip = _Form.Controls.Find("JS_ActionBar1", True)(0).Controls.OfType(Of ToolStrip)().First()
        ' The text must match exactly, & mnemonic included, or First throws.
        _Bar.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = _Text).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The document screen of the menu, its list searched for the number as typed in its search row.</summary>
    Private Shared Function Found(ByVal _Screen As JS_Form, ByVal _MenuID As String, ByVal _DocumentID As String) As JS_GridX
        ' A new JS_MenuAllow is built for the menu, and Allow grants it the rights so that the
        ' bar's buttons act.
        _Screen.MenuAllow = New JS_MenuAllow(_MenuID)
        ' The rights the administrator signs in with, so that the bar's Sửa answers.
        _Screen.MenuAllow.Allow()
        _Screen.Show()
        Application.DoEvents()
        ' The list grid holds the screen's documents. The search below filters it, and callers
        ' read the result from RowCount.
        Dim _List As JS_GridX = CType(_Screen.Controls.Find("dgvList", True)(0), JS_GridX)
        ' The search value is typed as the user types it. The transfer test passes "CK0" and still
        ' gets its one row, so a partial number matches.
        _List.Find(New JS_SearchBarValue("DocumentID", _DocumentID))
        Return _List
    End Function

    <Fact>
    Public Sub ReceiptImport_ThroughTheDialog_StoresTheTickedSheetsReceiptThatOpensOnII()
        ' II01's AcctID1 331 is read back into D.OffAcctID by the query below.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, InvAcctID) VALUES ('NK1', N'Vật tư 1', 'KG', '152'), " &
            "('NK2', N'Vật tư 2', 'KG', '152'); INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, AcctID1) VALUES ('II01', N'Nhập', 'II', '331')"))
        Dim _Header() As String = {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvCost"}
        ' Both lines belong to NK001: 10 × 50000 = 500000 and 5 × 120000 = 600000.
        Dim _Book As String = Workbook("UII", _Header, New Object() {"NK001", Today, "NCC01", "Nhập", "NK1", "K01", 10, 50000},
                                       New Object() {"NK001", Today, "NCC01", "Nhập", "NK2", "K01", 5, 120000})
        ' Đóng leaves the dialog before any import.
        Dim _Dialog As New JS_frmImport("UII")
        _Dialog.Show()
        Application.DoEvents()
        Press(_Dialog, "Đó&ng")
        Assert.True(_Dialog.IsDisposed)
        ' The first OK lists the workbook's sheets on the second page, the second imports the one ticked there.
        Using _Import As New JS_frmImport("UII")
            _Import.Show()
            Application.DoEvents()
            ' The path is typed into the box the first OK reads.
            _Import.Controls.Find("txtPath", True)(0).Text = _Book
            Press(_Import, "&OK")
            Dim _Sheets As DataGridView = CType(_Import.Controls.Find("dgvList", True)(0), DataGridView)
            Assert.True(_Sheets.Visible)
            ' Column 1 holds the sheet's OLE DB name and column 0 its tick box.
            Assert.Equal("UII$", _Sheets(1, 0).Value)
            _Sheets(0, 0).Value = True
            Press(_Import, "&OK")
            ' The second OK sets DialogResult to OK once the ticked sheet is imported.
            Assert.Equal(DialogResult.OK, _Import.DialogResult)
        End Using
        ' Saving with II01 stores the lines the dialog read.
        Save(Of UT_frmImportII)("UII", "II01")
        Dim _Lines As DataRowCollection = Rows("SELECT D.ItemID, D.CostAmt, D.OffAcctID FROM IV_tblIEInventory M INNER JOIN IV_tblIEInventoryDetail D " &
                                               "ON D.MRowID = M.MRowID WHERE M.DocumentID = 'NK001' AND M.TransID = 'II' ORDER BY D.iRow")
        ' Ordering by iRow keeps the sheet's line order.
        Assert.Equal({"NK1", "NK2"}, _Lines.Cast(Of DataRow)().Select(Function(r) r("ItemID")))
        Assert.Equal(600000D, CDec(_Lines(1)("CostAmt")))
        ' The debit on 152 is 500000 + 600000 = 1100000.
        Assert.Equal(1100000D, CDec(Rows("SELECT SUM(D.Debit) FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry M ON M.MRowID = D.MRowID " &
                                         "WHERE M.DocumentID = 'NK001' AND D.AccountID = '152'")(0)(0)))
        ' II finds it and opens its lines.
        Using _II As New IV.IV_frmIEInventory
            Assert.Equal(1, Found(_II, "II", "NK001").RowCount)
            CType(_II.Controls.Find("SuperTabControl1", True)(0), DevComponents.DotNetBar.SuperTabControl).SelectedTabIndex = 1
            ' Both lines of the sheet open on II.
            Assert.Equal(2, CType(_II.Controls.Find("dgvDetail", True)(0), DataGridView).RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub IssueAndTransferImports_TakeTheSheetsItemsOutOfAndBetweenTheStores()
        ' IE01 posts to 621. IT01 has no account.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, InvAcctID) VALUES ('XK1', N'Vật tư', 'KG', '152'); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, AcctID1) VALUES ('IE01', N'Xuất', 'IE', '621'), ('IT01', N'Chuyển', 'IT', NULL)"))
        ' 3 × 50000 = 150000 is debited to 621.
        Import(Of UT_frmImportIE)("UIE", Workbook("UIE", {"DocumentID", "DocumentDate", "ObjectID", "MemoVN", "ItemID", "StoreID", "InvQty", "InvCost"},
                                                  New Object() {"XK001", Today, "", "Xuất", "XK1", "K01", 3, 50000}), "IE01")
        ' The issue is posted as its screen posts it: the offset account debited with its cost.
        Assert.Equal(150000D, CDec(Rows("SELECT D.Debit FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry M ON M.MRowID = D.MRowID " &
                                        "WHERE M.DocumentID = 'XK001' AND M.TransID = 'IE' AND D.AccountID = '621'")(0)(0)))
        ' The transfer sheet names a source and a target store and carries no object or cost.
        Import(Of UT_frmImportIT)("UIT", Workbook("UIT", {"DocumentID", "DocumentDate", "MemoVN", "ItemID", "StoreID1", "StoreID2", "InvQty"},
                                                  New Object() {"CK001", Today, "Chuyển", "XK1", "K01", "K02", 2}), "IT01")
        Dim _Line As DataRow = Rows("SELECT D.StoreID1, D.StoreID2, D.InvQty FROM IV_tblTransferItem M INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = M.MRowID " &
                                    "WHERE M.DocumentID = 'CK001'")(0)
        Assert.Equal({"K01", "K02"}, {_Line("StoreID1"), _Line("StoreID2")})
        ' Only the 2 units moved from K01 to K02 are checked; the 3 issued earlier do not enter
        ' this line.
        Assert.Equal(2D, CDec(_Line("InvQty")))
        ' IT finds it by the number typed in its list's search row.
        Using _IT As New IV.IV_frmTransferItem
            Assert.Equal(1, Found(_IT, "IT", "CK0").RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub NormImport_GivesTheFinishedItemEachMaterialOfTheSheet()
        ' The norm import's profile has only a transaction ID.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID) VALUES ('PN01', N'Định mức', 'PN')"))
        Dim _Header() As String = {"FItemID", "MemoVN", "MItemID", "InvQty"}
        ' One finished item with two materials; 1.5 must survive as a decimal quantity.
        Import(Of UT_frmImportPN)("UPN", Workbook("UPN", _Header, New Object() {"TP01", "Định mức", "NL1", 2}, New Object() {"TP01", "Định mức", "NL2", 1.5}), "PN01")
        Dim _Norm As DataRowCollection = Rows("SELECT M.MItemID, M.InvQty FROM PM_tblProductionNorm N INNER JOIN PM_tblProductionNormMaterial M " &
                                              "ON M.MRowID = N.MRowID WHERE N.FItemID = 'TP01' AND N.StampID IS NOT NULL ORDER BY M.iRow")
        Assert.Equal({"NL1", "NL2"}, _Norm.Cast(Of DataRow)().Select(Function(r) r("MItemID")))
        Assert.Equal(1.5D, CDec(_Norm(1)("InvQty")))
    End Sub

    ''' <summary>The alert centre moved on to a user with nothing pending in a kind no longer shows the previous user's count on it.</summary>
    <Fact>
    Public Sub AlertCentre_ForAUserWithNothingPending_DropsThePreviousUsersCount()
        ' One level-1 PM alert, pending for KT09 alone.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, DocumentID) VALUES ('A9', 'PM', 1, 'KT09', 'PM', 'PM9')"))
        Using _Form As New UT_frmAlertList
            _Form.Show()
            Application.DoEvents()
            Dim _Tree As DevComponents.AdvTree.AdvTree = CType(_Form.Controls.Find("tvAlert", True)(0), DevComponents.AdvTree.AdvTree)
            ' The tree is filled for KT09, and the PM node shows the count 1 after its name.
            Invoke(_Form, "AlertGet", "KT09")
            Assert.Equal("Lệnh sản xuất(1)", _Tree.Nodes.Find("PM", True)(0).Text)
            Invoke(_Form, "AlertGet", "ADMIN")
            ' ADMIN has no PM alert, so the node returns to its bare name.
            Assert.Equal("Lệnh sản xuất", _Tree.Nodes.Find("PM", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AuditAndAlertLogs_ReportThePeriodForTheUsersPicked()
        ' The first entry is written under ADMIN, the second under KT01. The user is switched back
        ' afterwards, so later calls run as ADMIN again.
        Subs.JS_sAuditLog("AB", "Add", "CN02", 0)
        Common.JS_UserID = "KT01"
        Subs.JS_sAuditLog("AB", "Delete", "CN02", 0)
        Common.JS_UserID = "ADMIN"
        ' SO1 has an empty user, PO1 is ADMIN's and PO2 is KT01's.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO UT_tblAlertLog (RowID, AlertID, iLevel, UserID, TransID, DocumentID) VALUES " &
            "('A1', 'SO', 1, '', 'SO', 'SO1'), ('A2', 'PO', 2, 'ADMIN', 'PO', 'PO1'), ('A3', 'PO', 2, 'KT01', 'PO', 'PO2')"))
        ' Each report is shown under its own menu and then disposed by the Using inside the loop.
        For Each _Log As JS_Form In New JS_Form() {New UT_rptAuditLog With {.MenuAllow = New JS_MenuAllow("UY01")},
                                                  New UT_rptAlertLog With {.MenuAllow = New JS_MenuAllow("UY02")}}
            Using _Log
                _Log.Show()
                Application.DoEvents()
                ' Both reports run for today only, with CreatorID "ADM%" picking the users.
                Assert.True(CBool(_Log.GetType().GetMethod("RunSP", Flags).Invoke(_Log, New Object() {
                    New JS_MenuRun With {.Date1 = Today, .Date2 = Today, .CreatorID = "ADM%"}})))
            End Using
        Next
        Dim _Audit As DataRowCollection = Rows("SELECT UserID, ActionID FROM [z" & Common.JS_OutputName & "_UT_tmpAuditLog]")
        ' Only ADMIN's Add matches. KT01's Delete is left out by the user filter.
        Assert.Equal(1, _Audit.Count)
        Assert.Equal("Add", _Audit(0)("ActionID"))
        ' An alert logged for everyone is the user's too; another user's is not.
        Dim _Alerts As DataRowCollection = Rows("SELECT DocumentID FROM [z" & Common.JS_OutputName & "_UT_tmpAlertLog] ORDER BY DocumentID")
        ' PO2, which belongs to KT01, is excluded. SO1, whose user is empty, counts as ADMIN's.
        Assert.Equal(2, _Alerts.Count)
        Assert.Equal("PO1", _Alerts(0)(0))
        Assert.Equal("SO1", _Alerts(1)(0))
    End Sub
End Class
