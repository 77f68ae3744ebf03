Imports System.Linq
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 009_CyvotorDM and 022_CyvotorTX: the debt reports age and total the debts two entries leave and what was paid of them;
''' a receipt lists only what is owed to us and settles it on the right side; settled debts close; the tax report tells
''' a bought invoice's payment by cash from the rest.
''' </summary>
Public Class DMTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Runs before each test. Unlike the other two classes, this one has no Dispose and leaves
    ''' design mode as it is.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Ledger.Master()
    End Sub

    <Fact>
    Public Sub DebtReports_AgeAndTotalTheDebtsOfTwoEntries()
        ' Each line array reads account, offset account, object, debit, credit: D1 debits 131 for
        ' KH1 by 1000 against 511, and D2 does the same for 400.
        Ledger.Entry("D1", #6/1/2026#, 1, New Object() {"131", "511", "KH1", 1000D, 0D}, New Object() {"511", "131", "", 0D, 1000D})
        Ledger.Entry("D2", #7/20/2026#, 1, New Object() {"131", "511", "KH1", 400D, 0D}, New Object() {"511", "131", "", 0D, 400D})
        ' 300 of the first is paid.
        Ledger.Entry("D3", #7/25/2026#, 1, New Object() {"1111", "131", "", 300D, 0D}, New Object() {"131", "1111", "KH1", 0D, 300D})
        ' D3's 131 line is linked to debt D1 directly in the table, and D3 is posted again only
        ' after that, so the post sees the link.
        Data.JS_fExecuteNonQuery("UPDATE GJ_tblJournalEntryDetail SET DebtID = 'D1' WHERE MRowID = 'D3' AND AccountID = '131'")
        Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Post", {"@MRowID", "@Date1", "@Date2", "@iPost"}, {"D3", #7/25/2026#, #7/25/2026#, 0}, True)
        ' The report session selects account 131.
        Dim _Session As String = Ledger.Session("AccountID", "AccountID='131'")
        Dim _Aged As DataTable = Ledger.Report("DM_rptARDebtAged", "_DM_tmpARDebtAged",
            {"@SessionID", "@Date1", "@Date2", "@ObjectID", "@iDay", "@iData", "@iOption"}, {_Session, #7/1/2026#, #7/31/2026#, "KH1", 30, 1, 1})
        ' On 31 July the first (700 left) is 60 days old, the second 11.
        Assert.Equal(1100D, Ledger.Amount(_Aged, "", "Bal"))
        ' The balance is 1000 - 300 + 400 = 1100: D2's 400 falls in the first 30-day band and D1's
        ' remaining 700 in the second.
        Assert.Equal(400D, Ledger.Amount(_Aged, "", "Age1"))
        Assert.Equal(700D, Ledger.Amount(_Aged, "", "Age2"))
        Dim _Trial As DataTable = Ledger.Report("DM_rptARObjectTrialWithDue", "_DM_tmpARObjectTrialWithDue",
            {"@SessionID", "@Date1", "@Date2", "@ObjectID", "@iDay", "@iData", "@iOption"}, {_Session, #7/1/2026#, #7/31/2026#, "KH1", 30, 1, 1})
        ' D1 falls before the report period, so its 1000 is the opening balance; D2's 400 is the
        ' period's debit and the 300 paid its credit. The 700 past due is D1's remainder.
        Assert.Equal(1000D, Ledger.Amount(_Trial, "", "OpenBal"))
        Assert.Equal(400D, Ledger.Amount(_Trial, "", "Debit"))
        Assert.Equal(300D, Ledger.Amount(_Trial, "", "Credit"))
        Assert.Equal(700D, Ledger.Amount(_Trial, "", "DueBal"))
    End Sub

    <Fact>
    Public Sub DebtBalList_GivesAReceiptWhatIsOwedToUsAndSettlesItOnTheCreditSide()
        ' E1 sells 250 to KH2; E2 receives 90 from KH2 without a link to any debt.
        Ledger.Entry("E1", #8/3/2026#, 1, New Object() {"131", "511", "KH2", 250D, 0D}, New Object() {"511", "131", "", 0D, 250D})
        Ledger.Entry("E2", #8/4/2026#, 1, New Object() {"1111", "131", "KH2", 90D, 0D}, New Object() {"131", "1111", "KH2", 0D, 90D})
        Dim _Keys As String() = {"@TransID", "@BranchID", "@ObjectID", "@DebtAcctID", "@CBDate", "@iData"}
        ' For a receipt (RV), the single row returned must be E1.
        Dim _Receipt As DataTable = Data.JS_fReturnDataTable("DM_spDebtBalList_Load", _Keys, {"RV", "CN01", "KH2", "%", #8/31/2026#, 1}, True)
        Assert.Equal("E1", _Receipt.Rows.Cast(Of DataRow).Single()("DebtID"))
        ' What the receipt, payment and request screens copy from the debt picked.
        For Each _Col As String In {"DocumentID", "OrglID", "OrglRate", "OrglBal", "BaseBal"}
            Assert.True(_Receipt.Columns.Contains(_Col), _Col)
        Next
        ' The unallocated 90 received is owed back: it is what a payment lists.
        Assert.Equal("E2", Data.JS_fReturnDataTable("DM_spDebtBalList_Load", _Keys, {"PV", "CN01", "KH2", "%", #8/31/2026#, 1}, True).Rows(0)("DebtID"))
        Dim _Session As String = Funs.JS_NewID()
        ' The pick of E1 is saved under a new session, and GJ_spJournalEntryDetail_DEBT turns it
        ' into a line crediting 131 by 250, E1's full debit.
        Data.JS_fExecuteNonQuery("DM_spDebtBalList_Save", {"@SessionID", "@DebtID", "@Memo"}, {_Session, "E1", "Bù trừ"}, True)
        Dim _Line As DataRow = Data.JS_fReturnDataTable("GJ_spJournalEntryDetail_DEBT", {"@SessionID"}, {_Session}, True).Rows(0)
        Assert.Equal("131", _Line("AccountID"))
        Assert.Equal(250D, CDec(_Line("Credit")))
        Assert.Equal(0D, CDec(_Line("Debit")))
    End Sub

    <Fact>
    Public Sub DebtClear_ClosesTheDebtsOfAnObjectThatSettleEachOtherUntilTheyNoLongerDo()
        ' F1 sells 60 to KH9 and F2 receives the same 60, so the two settle each other.
        Ledger.Entry("F1", #9/3/2026#, 1, New Object() {"131", "511", "KH9", 60D, 0D}, New Object() {"511", "131", "", 0D, 60D})
        Ledger.Entry("F2", #9/4/2026#, 1, New Object() {"1111", "131", "", 60D, 0D}, New Object() {"131", "1111", "KH9", 0D, 60D})
        Dim _Closed As String = "SELECT COUNT(*) FROM DM_tblDebtList WHERE DebtID IN ('F1', 'F2') AND IsClosed = 1"
        Assert.Equal(0, CInt(Data.JS_fReturn1Value(_Closed, True)))
        ' The clearing runs over a single period, passed as both the first and the last.
        Assert.True(Data.JS_fExecuteNonQuery("DM_spDebtClear_Calc", {"@PeriodID1", "@PeriodID2", "@CreatorID"}, {"2026/09", "2026/09", "ADMIN"}, True))
        Assert.Equal(2, CInt(Data.JS_fReturn1Value(_Closed, True)))
        ' A later sale to KH9 does not reopen them; a change to one of them does.
        Ledger.Entry("F3", #9/20/2026#, 1, New Object() {"131", "511", "KH9", 10D, 0D}, New Object() {"511", "131", "", 0D, 10D})
        Assert.Equal(2, CInt(Data.JS_fReturn1Value(_Closed, True)))
        ' Entering F2 again with 50 changes it; 60 against 50 no longer settles, so both debts
        ' open again.
        Ledger.Entry("F2", #9/4/2026#, 1, New Object() {"1111", "131", "", 50D, 0D}, New Object() {"131", "1111", "KH9", 0D, 50D})
        Assert.Equal(0, CInt(Data.JS_fReturn1Value(_Closed, True)))
    End Sub

    <Fact>
    Public Sub InvoicePayment_TellsWhatOfABoughtInvoiceWasPaidInCash()
        ' P1 buys on 331 from NCC1 for 2000, and its invoice number is then written onto the debt.
        Ledger.Entry("P1", #5/4/2026#, 1, New Object() {"156", "331", "NCC1", 2000D, 0D}, New Object() {"331", "156", "NCC1", 0D, 2000D})
        Data.JS_fExecuteNonQuery("UPDATE DM_tblDebtList SET InvNo = '0000777' WHERE DebtID = 'P1'")
        Ledger.Entry("P2", #5/6/2026#, 1, New Object() {"331", "1111", "NCC1", 1500D, 0D}, New Object() {"1111", "331", "", 0D, 1500D})
        ' P2 pays 1500 from cash 1111; it is made a PV, linked to debt P1 and posted again so the
        ' report sees the payment.
        Data.JS_fExecuteNonQuery("UPDATE GJ_tblJournalEntry SET TransID = 'PV' WHERE MRowID = 'P2'")
        Data.JS_fExecuteNonQuery("UPDATE GJ_tblJournalEntryDetail SET DebtID = 'P1' WHERE MRowID = 'P2' AND AccountID = '331'")
        Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Post", {"@MRowID", "@Date1", "@Date2", "@iPost"}, {"P2", #5/6/2026#, #5/6/2026#, 0}, True)
        Dim _Session As String = Ledger.Session("AccountID", "AccountID='331'")
        Dim _Inv As DataTable = Ledger.Report("TX_rptInvoicePayment", "_TX_tmpInvoicePayment", {"@SessionID", "@Date1", "@Date2", "@iData"},
                                              {_Session, #5/1/2026#, #5/31/2026#, 1})
        ' For that invoice: base 2000, 1500 paid in cash, none by bank, leaving 2000 - 1500 = 500.
        Dim _Row As DataRow = _Inv.Select("InvNo='0000777'")(0)
        Assert.Equal(2000D, CDec(_Row("BaseAmt")))
        Assert.Equal(1500D, CDec(_Row("CashAmt")))
        Assert.Equal(0D, CDec(_Row("BankAmt")))
        Assert.Equal(500D, CDec(_Row("Bal")))
    End Sub
End Class
