Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.RM
Imports Xunit

''' <summary>
''' 017_CyvotorRM against the SQL Server stand-in, as its screens join it: a gift programme kept with its items and
''' customers and what its offers gave; retail bills with their lines and takings, found by the list's search, read by the
''' keypad, the receipt dialog and the retail report.
''' </summary>
Public Class RMTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Resets the shared globals for each test, as in the QC checking tests; the connect-string
    ''' call must return 0 first.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
    End Sub

    ''' <summary>
    ''' Runs plain SQL text: every call in this file passes False with raw SQL and True with a
    ''' procedure name.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As DataRowCollection
        Return Data.JS_fReturnDataTable(_SQL, False).Rows
    End Function

    <Fact>
    Public Sub Gift_IsKeptWithItsItemsAndCustomersAndTheOfferMarksWhoGotIt()
        ' The gift's own SessionID is given to the item and customer lists below, so that their
        ' staged rows are saved under the programme.
        Dim _Gift As New RM_clsGift With {.MRowID = "G1", .Date1 = #12/1/2026#, .Date2 = #12/31/2026#, .MemoVN = "Tết", .MemoEG = "", .BranchID = "CN01", .iSave = 2}
        Dim _Item As New RM_clsGiftItem With {.MRowID = "G1", .SessionID = _Gift.SessionID}
        Dim _Obj As New RM_clsGiftObj With {.MRowID = "G1", .SessionID = _Gift.SessionID}
        _Item.DataLoad() : _Obj.DataLoad()
        ' Rows are added by column position; the fourth value is the quantity, read back as InvQty
        ' below.
        _Item.DataList.Rows.Add("QUA", Nothing, Nothing, 2D, "")
        _Obj.DataList.Rows.Add("V1", Nothing, Nothing, "") : _Obj.DataList.Rows.Add("V2", Nothing, Nothing, "")
        ' The items and customers are staged before the gift itself is saved; AndAlso stops at the
        ' first failure.
        Assert.True(_Item.DataSave() AndAlso _Obj.DataSave() AndAlso _Gift.DataSave())
        _Item.DataLoad() : _Obj.DataLoad()
        Assert.Equal(2D, CDec(_Item.DataList.Rows(0)("InvQty")))
        Assert.Equal(2, _Obj.DataList.Rows.Count)

        ' The offer O1 is made under gift G1 and shares its SessionID with its detail lines.
        Dim _Offer As New RM_clsOffer With {.MRowID = "O1", .GiftID = "G1", .OfferDate = #12/20/2026#, .MemoVN = "", .MemoEG = "", .BranchID = "CN01", .iSave = 2}
        Dim _Detail As New RM_clsOfferDetail With {.MRowID = "O1", .SessionID = _Offer.SessionID}
        _Detail.DataLoad()
        Dim _Row As DataRow = _Detail.DataList.NewRow()
        ' Only customer V2 is given the gift item, 2 of QUA.
        _Row("VIPRowID") = "V2" : _Row("ItemID") = "QUA" : _Row("InvQty") = 2D
        _Detail.DataList.Rows.Add(_Row)
        Assert.True(_Detail.DataSave() AndAlso _Offer.DataSave())
        ' With @IsVIP 1, the procedure returns one row per customer of the gift with an IsOffered
        ' flag.
        Dim _Given As DataTable = Data.JS_fReturnDataTable("RM_spOfferGift", {"@MRowID", "@IsVIP"}, {"G1", 1}, True)
        Assert.False(_Given.Select("VIPRowID='V1'")(0).Field(Of Boolean)("IsOffered"))
        Assert.True(_Given.Select("VIPRowID='V2'")(0).Field(Of Boolean)("IsOffered"))
        ' Deleting the gift must leave no gift items at all; the count runs over the whole table,
        ' not only G1.
        Assert.True(_Gift.DataDel())
        Assert.Equal(0, Rows("SELECT RowID FROM RM_tblGiftItem").Count)
    End Sub

    ''' <summary>@_Proc with every parameter of @_Names, the ones @_Values names set and the others empty.</summary>
    Private Shared Sub Exec(ByVal _Proc As String, ByVal _Names As String, ByVal _Values As Dictionary(Of String, Object))
        ' Names are split on single spaces, so the strings passed in must hold exactly one space
        ' between names.
        Dim _Params As String() = _Names.Split(" "c)
        ' Dictionary keys are matched against the names without "@"; a key that is not among the
        ' names is never read, and a name with no key is sent as DBNull.
        Assert.True(Data.JS_fExecuteNonQuery(_Proc, _Params.Select(Function(_P) "@" & _P).ToArray(),
                                             _Params.Select(Function(_P) If(_Values.ContainsKey(_P), _Values(_P), DBNull.Value)).ToArray(), True))
    End Sub

    ''' <summary>A bill of one line staged and saved with the parameters RM_frmSellingItem passes (SaveDetail, then Save).</summary>
    Private Shared Sub SaveBill(ByVal _MRowID As String, ByVal _ItemID As String, ByVal _Amount As Decimal, ByVal _PayAmt As Decimal)
        ' A fresh session ties this bill's staged line to the master save below.
        Dim _Session As String = Funs.JS_NewID()
        ' The line has quantity 1 at the bill amount, with VAT at a tenth of it: 100000 gives
        ' 10000.
        Exec("RM_spSellingItemDetailTmp_Save", "SRowID ItemID ColorID ItemSize StoreID LocationID ItemSeri InvQty InvUnit BaseAmtBefDisc DiscPercent " &
             "BaseAmtDisc VATID BaseAmtBefVAT BaseAmtVAT InvCost AmtCost InvAcctID CostAcctID SaleAcctID DiscAcctID IsBuy Remarks iRow SessionID",
             New Dictionary(Of String, Object) From {{"ItemID", _ItemID}, {"ItemSize", 0}, {"StoreID", "K01"}, {"InvQty", 1D}, {"InvUnit", _Amount},
                {"BaseAmtBefDisc", _Amount}, {"VATID", "R10"}, {"BaseAmtBefVAT", _Amount}, {"BaseAmtVAT", _Amount / 10}, {"iRow", 1}, {"SessionID", _Session}})
        ' Change is what was paid minus the amount with VAT: B1 pays 200000 against 110000, giving
        ' 90000; B2 pays 0, giving −55000.
        Exec("RM_spSellingItem_Save", "MRowID DocumentID DocumentDate MemoVN MemoEG OrglID OrglRate ObjectID SalesmanID DebtAcctID VATAcctID VATCostAcctID " &
             "JobID CostID ACode1ID ACode2ID ACode3ID ACode4ID ACode5ID ProfileID BranchID TransID InvForm InvCode InvSeri InvNo InvValue InvDate InvName " &
             "InvAddress TaxCode InvBuyer InvRemarks InvMode VIPRowID BasePayAmt BaseChangeAmt RetailID ShiftID IsST IsNoneVAT IsVATCost IsFixedCost IsBill " &
             "iData iApp iStatus AutomaticText CreatorID iSave SessionID",
             New Dictionary(Of String, Object) From {{"MRowID", _MRowID}, {"DocumentID", _MRowID}, {"DocumentDate", #12/15/2026#}, {"OrglID", "VND"},
                {"OrglRate", 1D}, {"ObjectID", "KL"}, {"DebtAcctID", "131"}, {"BranchID", "CN01"}, {"TransID", "RI"}, {"BasePayAmt", _PayAmt},
                {"BaseChangeAmt", _PayAmt - _Amount * 1.1D}, {"RetailID", "01"}, {"ShiftID", "CA1"}, {"IsBill", True}, {"iData", 1}, {"iApp", 2},
                {"CreatorID", "ADMIN"}, {"iSave", 2}, {"SessionID", _Session}})
    End Sub

    <Fact>
    Public Sub RetailBills_AreReportedWithTheirLinesAndTheReceiptTakesWhatIsLeft()
        Ledger.Master()
        ' SPA has barcode 893001, which the keypad reads below; SPC has no item group; customer V9
        ' has mobile 0909.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemGrpList (ItemGrpID, ItemGrpName) VALUES ('HH', N'Hàng hóa'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, ItemGrpID, Barcode, OutVATID) VALUES ('SPA', N'A', 'HH', '893001', 'R10'), ('SPB', N'B', 'HH', NULL, 'R10'), " &
            "('SPC', N'C', NULL, NULL, 'R10'); " &
            "INSERT INTO HC_tblShiftList (ShiftID, ShiftName) VALUES ('CA1', N'Ca 1'); " &
            "INSERT INTO RM_tblVIPList (VIPRowID, VIPMobile, VIPName) VALUES ('V9', '0909', N'Khách')"))
        SaveBill("B1", "SPA", 100000D, 200000D)
        ' B2 is saved twice under the same ID; the report's 66000 (60000 plus 10%) shows the
        ' second save replaced the first rather than adding to it.
        SaveBill("B2", "SPB", 50000D, 0D)
        SaveBill("B2", "SPB", 60000D, 0D)
        SaveBill("B3", "SPC", 40000D, 44000D)
        ' The bill list's search (RM_frmSellingItem): a typed number with the list's own conditions on the bill (G, S).
        Dim _List As String = Funs.JS_NewID()
        QCCheckingTests.Picked(_List, "BranchID", "%")
        ' @Where is passed as typed, using the aliases G and S for the bill tables, and
        ' @OutputName is left empty.
        Dim _Found As DataTable = Data.JS_fReturnDataTable("RM_spSellingItem_Find", {"@SessionID", "@Where", "@OutputName"},
            {_List, " WHERE (DocumentID LIKE N'%B3%') AND (S.IsST=0) AND (G.TransID='RI')", ""}, True)
        Assert.Equal("B3", _Found.Rows.Cast(Of DataRow)().Single()("DocumentID"))

        ' A barcode with a quantity returns the item it names, with that quantity.
        Dim _Keypad As DataTable = Data.JS_fReturnDataTable("RM_spSellingItemDetail_BC", {"@ItemSeri", "@InvQty"}, {"893001", 3D}, True)
        Assert.Equal("SPA", _Keypad.Rows(0)("ItemID"))
        Assert.Equal(3D, CDec(_Keypad.Rows(0)("InvQty")))
        ' The same procedure also looks up a customer mobile; the row comes back with iType 1 and
        ' the customer's VIPRowID.
        _Keypad = Data.JS_fReturnDataTable("RM_spSellingItemDetail_BC", {"@ItemSeri", "@InvQty"}, {"0909", 1D}, True)
        Assert.Equal(1, CInt(_Keypad.Rows(0)("iType")))
        Assert.Equal("V9", _Keypad.Rows(0)("VIPRowID"))

        ' Receipt C1 takes 100000 in cash (account 1111) against bill B1.
        Exec("SI_spSellingItem_CB", "SIMRowID CBMRowID CBID CBDate MemoVN MemoEG CashAcctID PRTypeID Payer OrglID OrglRate OrglAmt BaseAmt TransID " &
             "ShiftID AutomaticText CreatorID", New Dictionary(Of String, Object) From {{"SIMRowID", "B1"}, {"CBMRowID", "C1"}, {"CBID", "RV01"},
                {"CBDate", #12/15/2026#}, {"CashAcctID", "1111"}, {"OrglID", "VND"}, {"OrglRate", 1D}, {"OrglAmt", 100000D}, {"BaseAmt", 100000D},
                {"TransID", "RV"}, {"ShiftID", "CA1"}, {"CreatorID", "ADMIN"}})
        ' The bill's balance is its 110000 less the 100000 received, 10000.
        Assert.Equal(10000D, CDec(Data.JS_fReturnDataTable("SI_spSellingItem_CBLoad", {"@MRowID", "@iData"}, {"B1", 1}, True).Rows(0)("OrglBal")))
        ' The receipt is posted: cash against the bill's debt, which it settles.
        Dim _Entry As DataTable = Data.JS_fReturnDataTable("SELECT AccountID, Debit, Credit, DebtID FROM GJ_tblJournalEntryDetail WHERE MRowID = 'C1' " &
            "ORDER BY Debit DESC", False)
        Assert.Equal({"1111", "131"}, _Entry.Rows.Cast(Of DataRow)().Select(Function(_R) CStr(_R("AccountID"))).ToArray())
        Assert.Equal({100000D, 100000D}, {CDec(_Entry.Rows(0)("Debit")), CDec(_Entry.Rows(1)("Credit"))})
        ' The credit to 131 carries the bill as its DebtID, which ties the receipt to the bill it
        ' settles.
        Assert.Equal("B1", _Entry.Rows(1)("DebtID"))

        ' Items and creators are open ("%"), and branch, shift and item group are picked in full
        ' under the same session.
        Dim _FR As New JS_MenuRun With {.SessionID = Funs.JS_NewID(), .Date1 = #12/1/2026#, .Date2 = #12/31/2026#, .ItemID = "%", .CreatorID = "%"}
        For Each _CFID As String In {"BranchID", "ShiftID", "ItemGrpID"}
            QCCheckingTests.Picked(_FR.SessionID, _CFID, "%")
        Next
        Using _Form As New RM_rptRetailDetail
            Assert.True(CBool(GetType(RM_rptRetailDetail).GetMethod("RunSP", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Form, {_FR})))
        End Using
        ' Every item group picked ("Tất cả Nhóm hàng"): the item of no group is reported too.
        Dim _Report As DataRowCollection = Rows("SELECT DocumentID, BaseAmtAftVAT FROM [z" & Common.JS_OutputName & "_RM_tmpRetailReport] ORDER BY DocumentID")
        ' Three rows: B1, B2 once (its second save) and B3, whose item has no group.
        Assert.Equal(3, _Report.Count)
        ' Amounts after VAT: 100000 + 10% = 110000, 60000 + 10% = 66000, and 40000 + 10% = 44000.
        Assert.Equal(110000D, CDec(_Report(0)("BaseAmtAftVAT")))
        Assert.Equal(66000D, CDec(_Report(1)("BaseAmtAftVAT")))
        Assert.Equal(44000D, CDec(_Report(2)("BaseAmtAftVAT")))
    End Sub

    ''' <summary>
    ''' The retail summary, takings and receipts and payments reports (RY02, RY03, RY04) open the report viewer from their
    ''' print, which the retail module's drill-down of the same name, empty, had taken.
    ''' </summary>
    <Fact>
    Public Sub RetailReports_PrintOpensThePreview()
        ' Viewers already open are noted first, so that only those opened by this test are checked
        ' and closed.
        Dim _Before As List(Of Cyvotor.FR.FR_frmFRViewer) = Windows.Forms.Application.OpenForms.OfType(Of Cyvotor.FR.FR_frmFRViewer)().ToList()
        ' Printing needs the screens out of design mode; the flag is restored in Finally.
        Common.JS_IsDesignMode = False
        Try
            Using _Form As RM_rptRetailSum = FATests.Open(Of RM_rptRetailSum)("RY02")
                FATests.Press(_Form, "JS_ActionBar1_PrintClick")
            End Using
            Using _Form As RM_rptRetailReceipt = FATests.Open(Of RM_rptRetailReceipt)("RY03")
                FATests.Press(_Form, "JS_ActionBar1_PrintClick")
            End Using
            Using _Form As RM_rptJournalPR = FATests.Open(Of RM_rptJournalPR)("RY04")
                FATests.Press(_Form, "JS_ActionBar1_PrintClick")
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        Dim _Viewers As List(Of Cyvotor.FR.FR_frmFRViewer) = Windows.Forms.Application.OpenForms.OfType(Of Cyvotor.FR.FR_frmFRViewer)().Except(_Before).ToList()
        ' The new viewers are closed before the assert, so none stays open when it fails.
        _Viewers.ForEach(Sub(v) v.Close())
        ' Report IDs are sorted before comparing, so the order the viewers opened in does not
        ' matter.
        Assert.Equal({"RY02", "RY03", "RY04"}, _Viewers.Select(Function(v) v.FR_Info.ReportID).OrderBy(Function(r) r).ToArray())
    End Sub

    ''' <summary>
    ''' The receipts and payments report (RY04) with every shift picked lists a payment made on the cash screen, which has no
    ''' shift; with one shift picked it lists only that shift's vouchers.
    ''' </summary>
    <Fact>
    Public Sub CashJournal_EveryShiftTakesTheVouchersOfNoShift()
        ' Payment voucher RJP of 30000 is on cash account RJC and has no ShiftID; shifts RJ1 and
        ' RJ2 exist for the single-shift pick.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblAccountList (AccountID, AccountName, IsCash) VALUES ('RJC', N'Quỹ', 1); " &
            "INSERT INTO HC_tblShiftList (ShiftID, ShiftName) VALUES ('RJ1', N'Ca'), ('RJ2', N'Ca'); " &
            "INSERT INTO CB_tblPRVoucher (MRowID, DocumentID, DocumentDate, TransID, BranchID, CashAcctID, iData) VALUES ('RJP', 'RJP', '2026-12-15', 'PV', 'CN01', 'RJC', 1); " &
            "INSERT INTO CB_tblPRVoucherDetail (RowID, MRowID, BaseAmt) VALUES ('RJP.1', 'RJP', 30000)"))
        ' Each pass takes a new session, so the shift pick of one pass does not carry into the
        ' next.
        For Each _Shift As String In {"%", "RJ2"}
            Dim _FR As New JS_MenuRun With {.SessionID = Funs.JS_NewID(), .Date1 = #12/1/2026#, .Date2 = #12/31/2026#, .ObjectID = "%", .iData = 1}
            QCCheckingTests.Picked(_FR.SessionID, "BranchID", "%")
            QCCheckingTests.Picked(_FR.SessionID, "CashAcctID", "RJC")
            QCCheckingTests.Picked(_FR.SessionID, "ShiftID", _Shift)
            Using _Form As New RM_rptJournalPR
                Assert.True(CBool(GetType(RM_rptJournalPR).GetMethod("RunSP", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Form, {_FR})))
            End Using
            ' The voucher of no shift is listed when every shift is picked ("%") and left out when
            ' only RJ2 is picked.
            Assert.Equal(If(_Shift = "%", 1, 0), Rows("SELECT DocumentID FROM [z" & Common.JS_OutputName & "_RM_tmpJournalPR1] WHERE DocumentID = 'RJP'").Count)
        Next
    End Sub

    ''' <summary>
    ''' A retail bill (RI) typed on its screen with the keypad: 2 and "Số lượng", then item RIA, then item RIB, each priced from the price
    ''' list and put in the user's retail store (RMS); saved, it posts its debt (DM) as well as its journal, and deleted it takes both.
    ''' </summary>
    <Fact>
    Public Sub RetailBill_TypedOnTheKeypadIsPricedSavedWithItsDebtAndDeleted()
        Ledger.Master()
        ' The price list runs from the day before today to the day after, so today falls inside
        ' it.
        Dim _Day As Date = Today
        ' RM_tblSetup gives ADMIN's defaults: retail RT2, customer KLR, salesman NVR, store KR1,
        ' with the price matrix and stock below zero allowed. These are cleared again in Finally.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblVATList (VATID, VATName, VATPer, IsOutput) VALUES ('RV10', N'10%', 10, 1); " &
            "INSERT INTO CF_tblStoreList (StoreID, StoreName, BranchID) VALUES ('KR1', N'Kho', 'CN01'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, OutVATID) VALUES ('RIA', N'A', 'RV10'), ('RIB', N'B', 'RV10'); " &
            "INSERT INTO CF_tblObjectList (ObjectID, ObjectName, IsCustomer, IsEmployee) VALUES ('KLR', N'Khách lẻ', 1, 0), ('NVR', N'Nhân viên', 0, 1); " &
            "INSERT INTO HC_tblShiftList (ShiftID, ShiftName) VALUES ('CAR', N'Ca'); INSERT INTO RM_tblRetailList (RetailID, RetailName) VALUES ('RT2', N'Nợ'); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID, AcctID3) VALUES ('RI01', N'Bán lẻ', 'RI', 'VND', '511'); " &
            "UPDATE RM_tblSetup SET RetailID = 'RT2', ObjectID = 'KLR', SalemanID = 'NVR', StoreID = 'KR1', IsPriceMatrix = 1, IsAllowLessZero = 1 " &
            "WHERE UserID = 'ADMIN'; " &
            "INSERT INTO SI_tblSellingPrice (MRowID, DocumentID, Date1, Date2, BranchID, TransID) VALUES ('RIP', 'RIP', @D1, @D2, 'CN01', 'SPS'); " &
            "INSERT INTO SI_tblSellingPriceDetail (RowID, MRowID, ItemID, InvUnit) VALUES ('RIP1', 'RIP', 'RIA', 100000), ('RIP2', 'RIP', 'RIB', 50000)",
            {"@D1", "@D2"}, {_Day.AddDays(-1), _Day.AddDays(1)}, False))
        ' The pickers' customers and salesmen are read from the object cache, which the program refreshes (AP_frmCache).
        DataLoad.WelvotroCache("CFO")
        ' Declared outside the Try so that the final assert, after the form is gone, can look for
        ' the bill.
        Dim _MRowID As String
        Common.JS_IsDesignMode = False
        Try
            Using _Form As RM_frmSellingItem = FATests.Open(Of RM_frmSellingItem)("RI")
                ' Reads a control of the form by its property name through reflection.
                Dim _Ctl As Func(Of String, Object) = Function(_Name) GetType(RM_frmSellingItem).GetProperty(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(_Form, Nothing)
                ' Add must come first: it gives the new bill ID that the label shows.
                FATests.Press(_Form, "JS_ActionBar1_AddClick")
                _MRowID = CType(_Ctl("lblMRowID"), DevComponents.DotNetBar.LabelItem).Text
                ' The mobile is typed and then the Validated handler is run, as leaving the box
                ' would run it.
                CType(_Ctl("txtVIPMobile"), JS_TextBox).Text = "0909123" : FATests.Press(_Form, "txtVIPMobile_Validated")
                CType(_Ctl("txtVIPName"), JS_TextBox).Text = "Khách"
                CType(_Ctl("cmbVIPTypeID"), JS_ComboEx).Text = "01"
                CType(_Ctl("txtMemoVN"), JS_TextBox).Text = "Bán lẻ"
                CType(_Ctl("cmbProfileID"), JS_ComboEx).Text = "RI01"
                CType(_Ctl("cmbShiftID"), JS_ComboEx).Text = "CAR"
                CType(_Ctl("cmbDebtAcctID"), JS_ComboEx).Text = "131"
                CType(_Ctl("cmbVATAcctID"), JS_ComboEx).Text = "33311"
                Dim _Keypad As JS_TextBox = _Ctl("txtItemSeri")
                ' "2" followed by the multiply key sets the quantity of the next item only; RIB,
                ' entered after it, comes in at 1.
                _Keypad.Text = "2" : FATests.Press(_Form, "btnMultiply_Click")
                _Keypad.Text = "RIA" : FATests.Press(_Form, "btnOK_Click")
                _Keypad.Text = "RIB" : FATests.Press(_Form, "btnOK_Click")
                FATests.Press(_Form, "JS_ActionBar1_SaveClick")
                Dim _Lines As String() = Data.JS_fReturnDataTable("SELECT ItemID, InvQty, InvUnit, StoreID, OrglAmtAftVAT FROM SI_tblSellingItemDetail WHERE MRowID=@ID ORDER BY iRow",
                    {"@ID"}, {_MRowID}, False).AsEnumerable().Select(Function(r) String.Format("{0} {1:0} {2:0} {3} {4:0}", r(0), r(1), r(2), r(3), r(4))).ToArray()
                ' Lines are priced from the price list with 10% VAT, RIA 2 × 100000 + 10% = 220000
                ' and RIB 50000 + 10% = 55000, both in store KR1.
                Assert.Equal({"RIA 2 100000 KR1 220000", "RIB 1 50000 KR1 55000"}, _Lines)
                ' The debt posted is the bill total, 220000 + 55000 = 275000.
                Assert.Equal(275000D, CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='" & _MRowID & "'", False)))
                FATests.Press(_Form, "JS_ActionBar1_DeleteClick")
            End Using
        Finally
            Common.JS_IsDesignMode = True
            ' Clears the retail defaults set above, so other tests see the setup without them.
            Data.JS_fExecuteNonQuery("UPDATE RM_tblSetup SET RetailID = NULL, ObjectID = NULL, SalemanID = NULL, StoreID = NULL, IsPriceMatrix = 0, IsAllowLessZero = 0")
        End Try
        ' After the delete, no debt, journal line or bill header with the bill's ID may remain.
        Assert.Equal(0, Rows("SELECT DebtID FROM DM_tblDebtList WHERE DebtID='" & _MRowID & "' UNION ALL SELECT MRowID FROM GJ_tblJournalEntryDetail " &
            "WHERE MRowID='" & _MRowID & "' UNION ALL SELECT MRowID FROM SI_tblSellingItem WHERE MRowID='" & _MRowID & "'").Count)
    End Sub

    ''' <summary>
    ''' The retail list (RMB): RLB deleted from RLA, RLB, RLC is the one the audit log names, and a copy then takes RLC, the
    ''' entry shown.
    ''' </summary>
    <Fact>
    Public Sub RetailList_DeleteLogsTheDeletedEntryAndACopyTakesTheEntryShown()
        ' Three entries, so the one deleted has a neighbour on each side.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO RM_tblRetailList (RetailID, RetailName) VALUES ('RLA', N'A'), ('RLB', N'B'), ('RLC', N'C')"))
        Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Common.JS_IsDesignMode = False
        Try
            Using _Form As RM_frmRetailList = FATests.Open(Of RM_frmRetailList)("RMB")
                Dim _Bds As Windows.Forms.BindingSource = GetType(RM_frmRetailList).GetProperty("bds", _Flags).GetValue(_Form, Nothing)
                ' RLB, the middle entry, is made current before the delete.
                _Bds.Position = _Bds.Find("RetailID", "RLB")
                FATests.Press(_Form, "JS_ActionBar1_DeleteClick")
                ' The log names the entry deleted, RLB, not the one current afterwards.
                Assert.Equal("RLB", Data.JS_fReturn1Value("SELECT EntryID FROM UT_tblAuditLog WHERE MenuID = 'RMB' AND ActionID = 'Delete'", False))
                ' After the delete, the next entry, RLC, becomes the current one.
                Assert.Equal("RLC", CType(_Bds.Current, DataRowView)("RetailID"))
                GetType(RM_frmRetailList).GetMethod("JS_ActionBar1_SubItemClick", _Flags).Invoke(_Form,
                    New Object() {New Windows.Forms.ToolStripMenuItem With {.Tag = "Copy"}, EventArgs.Empty})
                Dim _Table As DataTable = GetType(RM_frmRetailList).GetField("_dt", _Flags).GetValue(_Form)
                ' The copy is made from RLC, the shown entry, so the table holds two rows with
                ' that ID.
                Assert.Equal(2, _Table.Select("RetailID = 'RLC'").Length)
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    ''' <summary>The serial search (RMF): a bill found by its line's serial and double-clicked opens once.</summary>
    <Fact>
    Public Sub SeriFind_ADoubleClickedBillOpensOnce()
        ' Bill RSF has one line with serial SER-RSF and a journal header of the same ID.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingItem (MRowID, TransID, DocumentID, DocumentDate, BranchID) VALUES ('RSF', 'RI', 'RSF', '2026-12-15', 'CN01'); " &
            "INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, ItemID, ItemSeri, InvQty) VALUES ('RSF1', 'RSF', 'RSI', 'SER-RSF', 1); " &
            "INSERT INTO GJ_tblJournalEntry (MRowID, DocumentID, DocumentDate, TransID) VALUES ('RSF', 'RSF', '2026-12-15', 'RI')"))
        Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim _Opened As New List(Of String)
        ' The program's menu runner is saved and replaced by one that only records menu and row,
        ' and it is put back in Finally.
        Dim _Run As Action(Of JS_MenuRun) = Cyvotor.ALL.MenuAll.MenuERPRun
        Cyvotor.ALL.MenuAll.MenuERPRun = Sub(_FR) _Opened.Add(_FR.MenuID & " " & _FR.RowID)
        Common.JS_IsDesignMode = False
        Try
            Using _Form As RM_frmSeriFind = FATests.Open(Of RM_frmSeriFind)("RMF")
                Dim _Serial As JS_TextBox = GetType(RM_frmSeriFind).GetProperty("txtItemSeri", _Flags).GetValue(_Form, Nothing)
                _Serial.Text = "SER-RSF"
                ' Enter in the serial box runs the search.
                GetType(RM_frmSeriFind).GetMethod("txtItemSeri_KeyDown", _Flags).Invoke(_Form, New Object() {_Serial, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Enter)})
                ' Pending window messages are processed before the double-click.
                Windows.Forms.Application.DoEvents()
                ' The double-click is on the first cell of the first row, with a null sender.
                GetType(RM_frmSeriFind).GetMethod("dgvList_CellDoubleClick", _Flags).Invoke(_Form, New Object() {Nothing, New Windows.Forms.DataGridViewCellEventArgs(0, 0)})
            End Using
        Finally
            Common.JS_IsDesignMode = True
            Cyvotor.ALL.MenuAll.MenuERPRun = _Run
        End Try
        ' Exactly one opening is recorded: menu RI with row RSF.
        Assert.Equal({"RI RSF"}, _Opened)
    End Sub
End Class
