Imports System.Linq
Imports System.Reflection
Imports Cyvotor.CB
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 019_CyvotorCB: a receipt saved through its screen posts cash against the debt it pays, and takes a line for each
''' debt ticked on its debt tab; a payment picked from a request pays what is still open and closes it; the cash reports total two vouchers; the revaluation of a currency's
''' cash books its difference.
''' </summary>
Public Class CBTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable
    ''' <summary>
    ''' Public and NonPublic together reach the screens' private handlers, fields and controls.
    ''' </summary>
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        ' Design mode is off while these tests run and is set back to True in Dispose.
        Common.JS_IsDesignMode = False
        Ledger.Master()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' VB exposes WithEvents controls as properties, so screen controls are read with GetProperty,
    ''' while plain fields such as _detailTable need GetField.
    ''' </summary>
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function

    ''' <summary>Saves voucher _MRowID of kind _TransID on cash account _Cash with one line (account, object, debt, amount).</summary>
    Private Shared Sub Voucher(ByVal _MRowID As String, ByVal _TransID As String, ByVal _Date As Date, ByVal _Cash As String, ByVal _OrglID As String,
                               ByVal _Rate As Decimal, ByVal _Acct As String, ByVal _Object As String, ByVal _DebtID As String, ByVal _Orgl As Decimal,
                               Optional ByVal _DPRMRowID As String = "", Optional ByVal _DPRDRowID As String = "")
        ' A one-line voucher: the line is staged under a fresh session, then the voucher is saved
        ' with that session. Base amounts are the original amount times the rate, so 100 USD at
        ' 25000 gives 2,500,000. VAT (OrglAmt2 and BaseAmt2) is always 0 here.
        Dim _Session As String = Funs.JS_NewID()
        Assert.True(Data.JS_fExecuteNonQuery("CB_spPRVoucherDetailTmp_Save",
            {"@SRowID", "@DPRMRowID", "@DPRDRowID", "@OffAcctID1", "@ObjectID", "@DebtID", "@OrglID", "@OrglRate", "@VATID", "@OffAcctID2", "@OrglAmt1",
             "@BaseAmt1", "@OrglAmt2", "@BaseAmt2", "@OrglAmt", "@BaseAmt", "@JobID", "@CostID", "@ACode1ID", "@ACode2ID", "@ACode3ID", "@ACode4ID",
             "@ACode5ID", "@InvForm", "@InvCode", "@InvSeri", "@InvNo", "@InvDate", "@InvName", "@InvAddress", "@TaxCode", "@InvRemarks", "@InvMode",
             "@IsImpInv", "@Remarks", "@iRow", "@SessionID"},
            {"", _DPRMRowID, _DPRDRowID, _Acct, _Object, _DebtID, _OrglID, _Rate, "", "", _Orgl, _Orgl * _Rate, 0D, 0D, _Orgl, _Orgl * _Rate, "", "", "",
             "", "", "", "", "", "", "", "", DBNull.Value, "", "", "", "", "", False, "", 1, _Session}, True))
        ' DocumentID and MemoVN both take the MRowID, so reports can pick a voucher out by
        ' DocumentID, as with 'PV5' below.
        Assert.True(Data.JS_fExecuteNonQuery("CB_spPRVoucher_Save",
            {"@MRowID", "@DocumentID", "@DocumentDate", "@MemoVN", "@MemoEG", "@OrglID", "@OrglRate", "@ObjectID", "@ProfileID", "@BranchID",
             "@TransID", "@CashAcctID", "@PRTypeID", "@Payer", "@OrglAmt", "@BaseAmt", "@VoucherCount", "@VoucherNumber", "@BankVoucher", "@ShiftID",
             "@iData", "@iApp", "@iStatus", "@AutomaticText", "@CreatorID", "@iSave", "@SessionID"},
            {_MRowID, _MRowID, _Date, _MRowID, "", _OrglID, _Rate, _Object, "", "CN01", _TransID, _Cash, "", "", _Orgl, _Orgl * _Rate, "1", "", "", "",
             1, 2, 0, "", "ADMIN", 2, _Session}, True))
    End Sub

    ''' <summary>
    ''' Reads the base balance of a debt from the debt list. An open debt of 900 paid by 600 reads
    ''' 300.
    ''' </summary>
    Private Shared Function Bal(ByVal _DebtID As String) As Decimal
        Return CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='" & _DebtID & "'", True))
    End Function

    ''' <summary>The receipt screen loaded and in Add on _Date, cash 1111 in VND at 1, with the description and no line yet.</summary>
    Private Shared Function NewReceipt(ByVal _MRowID As String, ByVal _Date As Date, ByVal _Memo As String) As CB_frmReceiptVoucher
        ' The screen is built but not shown. Reading Handle creates its window before Me_Load is
        ' invoked by hand, since nothing else would raise Load.
        NewReceipt = New CB_frmReceiptVoucher With {.MenuAllow = New JS_MenuAllow("RV")}
        Dim _Handle As IntPtr = NewReceipt.Handle
        NewReceipt.GetType().GetMethod("Me_Load", _Flags).Invoke(NewReceipt, {NewReceipt, EventArgs.Empty})
        ' The status is set after Me_Load, so the fields below are typed as on a new voucher.
        NewReceipt.Status = JS_eStatus.AddNew
        CType(Member(NewReceipt, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text = _MRowID
        CType(Member(NewReceipt, "cldDocumentDate"), JS_Date).Value = _Date
        CType(Member(NewReceipt, "cmbBranchID"), JS_ComboEx).Text = "CN01"
        CType(Member(NewReceipt, "txtMemoVN"), JS_TextBox).Text = _Memo
        CType(Member(NewReceipt, "cmbProfileID"), JS_ComboEx).Text = "RV01"
        CType(Member(NewReceipt, "cmbCashAcctID"), JS_ComboEx).Text = "1111"
        CType(Member(NewReceipt, "cmbOrglID"), JS_ComboEx).Text = "VND"
        CType(Member(NewReceipt, "nudOrglRate"), JS_NumericUpDown).Value = 1
        ' LoadDetail with an empty key gives the new voucher an empty _detailTable for the test to
        ' fill.
        NewReceipt.GetType().GetMethod("LoadDetail", _Flags).Invoke(NewReceipt, {""})
    End Function

    <Fact>
    Public Sub ReceiptVoucher_SavedFromItsScreenDebitsCashAndPaysTheDebt()
        ' SALE1 leaves KH1 a debt of 900 on 131, which the receipt pays in part.
        Ledger.Entry("SALE1", #12/2/2026#, 1, New Object() {"131", "511", "KH1", 900D, 0D}, New Object() {"511", "131", "", 0D, 900D})
        Dim _MRowID As String = Funs.JS_NewID()
        Using _Form As CB_frmReceiptVoucher = NewReceipt(_MRowID, #12/12/2026#, "Thu KH1")
            CType(Member(_Form, "nudOrglAmt"), JS_NumericUpDown).Value = 600
            ' The line goes straight into the screen's _detailTable, as the grid would store it.
            Dim _dt As DataTable = CType(_Form.GetType().GetField("_detailTable", _Flags).GetValue(_Form), DataTable)
            Subs.JS_sDataAddRow(_dt)
            With _dt.Rows(0)
                ' DebtID with IsDebt 1 ties the line to SALE1, so the save posts against that
                ' debt.
                .Item("OffAcctID1") = "131" : .Item("ObjectID") = "KH1" : .Item("DebtID") = "SALE1" : .Item("RefID") = "SALE1" : .Item("IsDebt") = 1
                .Item("OrglID") = "VND" : .Item("OrglRate") = 1D : .Item("OrglAmt1") = 600D : .Item("BaseAmt1") = 600D : .Item("OrglAmt") = 600D
                .Item("BaseAmt") = 600D
            End With
            ' The save runs through the action bar's own handler, the same path as the button.
            _Form.GetType().GetMethod("JS_ActionBar1_SaveClick", _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
            Dim _Lines As DataTable = Data.JS_fReturnDataTable("SELECT AccountID, Debit, Credit, DebtID FROM GJ_tblJournalEntryDetail WHERE MRowID=@ID",
                                                              {"@ID"}, {_MRowID}, False)
            ' Cash 1111 is debited 600, the 131 line carries SALE1, and 900 − 600 leaves 300 on
            ' the debt.
            Assert.Equal(600D, Ledger.Amount(_Lines, "AccountID='1111'", "Debit"))
            Assert.Equal("SALE1", _Lines.Select("AccountID='131'")(0)("DebtID"))
            Assert.Equal(300D, Bal("SALE1"))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiptVoucher_SavedInTheSessionCloses()
        ' This screen is shown for real and put in Add by its own handler, so its close path runs
        ' as in use.
        Dim _Form As New CB_frmReceiptVoucher With {.MenuAllow = New JS_MenuAllow("RV")}
        _Form.Show()
        Application.DoEvents()
        _Form.GetType().GetMethod("JS_ActionBar1_AddClick", _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
        CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text = "Thu khác"
        CType(Member(_Form, "cmbProfileID"), JS_ComboEx).Text = "RV01"
        CType(Member(_Form, "cmbCashAcctID"), JS_ComboEx).Text = "1111"
        CType(Member(_Form, "cmbOrglID"), JS_ComboEx).Text = "VND"
        CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
        CType(Member(_Form, "nudOrglAmt"), JS_NumericUpDown).Value = 50
        Dim _dt As DataTable = CType(_Form.GetType().GetField("_detailTable", _Flags).GetValue(_Form), DataTable)
        Subs.JS_sDataAddRow(_dt)
        With _dt.Rows(0)
            .Item("OffAcctID1") = "711" : .Item("OrglID") = "VND" : .Item("OrglRate") = 1D : .Item("OrglAmt1") = 50D : .Item("BaseAmt1") = 50D
            .Item("OrglAmt") = 50D : .Item("BaseAmt") = 50D
        End With
        _Form.GetType().GetMethod("JS_ActionBar1_SaveClick", _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
        ' The screen counts as closed only if it is disposed after the save, so the save left
        ' nothing that cancels the close.
        _Form.Close()
        Assert.True(_Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReceiptVoucher_TakesALineForEachDebtTickedOnItsDebtTab()
        ' KH2 owes two debts on 131: 700 and 400.
        Ledger.Entry("SALE7A", #12/14/2026#, 1, New Object() {"131", "511", "KH2", 700D, 0D}, New Object() {"511", "131", "", 0D, 700D})
        Ledger.Entry("SALE7B", #12/15/2026#, 1, New Object() {"131", "511", "KH2", 400D, 0D}, New Object() {"511", "131", "", 0D, 400D})
        ' Chọn with nothing ticked takes nothing.
        Using _None As ALL.AL_frmDebtBalList = Ledger.PickDebts("RV", "KH2", #12/20/2026#)
            ' Confirming the list with nothing ticked stages no debt under the list's RowID.
            Assert.Equal("0", Data.JS_fReturn1Value("SELECT COUNT(*) FROM DM_tblDebtBalListTmp WHERE SessionID='" & _None.RowID & "'", True).ToString)
        End Using
        ' With both debts ticked, LoadDebt turns the list's staged rows into lines. It also sets
        ' the voucher amount to 700 + 400 = 1100.
        Using _Form As CB_frmReceiptVoucher = NewReceipt(Funs.JS_NewID(), #12/20/2026#, "Thu KH2"),
              _List As ALL.AL_frmDebtBalList = Ledger.PickDebts("RV", "KH2", #12/20/2026#, "SALE7A", "SALE7B")
            Assert.Equal(DialogResult.OK, _List.DialogResult)
            _Form.GetType().GetMethod("LoadDebt", _Flags).Invoke(_Form, {_List.RowID})
            Dim _dt As DataTable = CType(_Form.GetType().GetField("_detailTable", _Flags).GetValue(_Form), DataTable)
            Assert.Equal(700D, Ledger.Amount(_dt, "DebtID='SALE7A'", "BaseAmt"))
            Assert.Equal(400D, Ledger.Amount(_dt, "DebtID='SALE7B'", "BaseAmt"))
            Assert.Equal(1100D, CType(Member(_Form, "nudOrglAmt"), JS_NumericUpDown).Value)
            _Form.GetType().GetMethod("JS_ActionBar1_SaveClick", _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
            ' One receipt of 1100 clears both debts to 0.
            Assert.Equal(0D, Bal("SALE7A"))
            Assert.Equal(0D, Bal("SALE7B"))
        End Using
    End Sub

    ''' <summary>The payment screen set to open on the period's list, with a voucher in it; a debt account then typed in a line.</summary>
    <Fact>
    Public Sub PaymentVoucher_OpensOnThePeriodsListAndADebtAccountAsksForItsDebt()
        ' A payment dated 8 Dec gives the period's list a voucher to open on.
        Voucher("PVL", "PV", #12/8/2026#, "1111", "VND", 1D, "642", "", "", 100D)
        ' OpenListID is changed for this test and set back to '09' in Finally, so a failure does
        ' not leave the setup changed for other tests.
        Data.JS_fExecuteNonQuery("UPDATE AP_tblSetup SET OpenListID='02'")
        Try
            Using _Form As New CB_frmPaymentVoucher With {.MenuAllow = New JS_MenuAllow("PV")}
                Dim _Handle As IntPtr = _Form.Handle
                _Form.GetType().GetMethod("Me_Load", _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
                ' A non-empty MRowID after load shows the screen opened on a voucher from the
                ' list, not on a blank one.
                Assert.NotEqual("", CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text)
                _Form.Status = JS_eStatus.AddNew
                _Form.GetType().GetMethod("LoadDetail", _Flags).Invoke(_Form, {""})
                Subs.JS_sDataAddRow(CType(_Form.GetType().GetField("_detailTable", _Flags).GetValue(_Form), DataTable))
                Dim _Grid As JS_GridX = Member(_Form, "dgvDetail")
                ' The current cell is put on OffAcctID1 first, as when a user types there, before
                ' 331 is entered.
                _Grid.CurrentCell = _Grid("OffAcctID1", 0)
                _Grid("OffAcctID1", 0).Value = "331"
                ' Entering debt account 331 marks the line as a debt line.
                Assert.True(_Grid("IsDebt", 0).Value > 0)
            End Using
        Finally
            Data.JS_fExecuteNonQuery("UPDATE AP_tblSetup SET OpenListID='09'")
        End Try
    End Sub

    <Fact>
    Public Sub Payment_FromARequestPaysWhatIsOpenAndClosesItOncePaid()
        ' Auto-close makes a request close once it is fully paid, which is checked at 370.
        Data.JS_fExecuteNonQuery("UPDATE CB_tblSetup SET IsDPAutoClose = 1")
        ' BUY1 leaves NCC1 a debt of 500 on 331.
        Ledger.Entry("BUY1", #12/3/2026#, 1, New Object() {"156", "331", "NCC1", 500D, 0D}, New Object() {"331", "156", "NCC1", 0D, 500D})
        Dim _Session As String = Funs.JS_NewID()
        ' The debt is staged and turned into a request line. It comes back with the whole 500
        ' open.
        Data.JS_fExecuteNonQuery("DM_spDebtBalList_Save", {"@SessionID", "@DebtID", "@Memo"}, {_Session, "BUY1", "Trả"}, True)
        Dim _Line As DataRow = Data.JS_fReturnDataTable("CB_spPRRequestDetail_DEBT", {"@TransID", "@SessionID"}, {"DP", _Session}, True).Rows(0)
        Assert.Equal(500D, CDec(_Line("BaseAmt1")))
        ' The screen keeps an empty line last; the save leaves it out.
        For Each _Staged As Object() In {New Object() {"DPL1", "BUY1", 500D, 1}, New Object() {"DPL2", "", 0D, 2}}
            Data.JS_fExecuteNonQuery("CB_spPRRequestDetailTmp_Save",
                {"@SRowID", "@DebtID", "@OrglID", "@OrglRate", "@VATID", "@OrglAmt1", "@BaseAmt1", "@OrglAmt2", "@BaseAmt2", "@JobID", "@CostID", "@ACode1ID",
                 "@ACode2ID", "@ACode3ID", "@ACode4ID", "@ACode5ID", "@InvSeri", "@InvNo", "@InvDate", "@InvName", "@InvAddress", "@TaxCode", "@InvRemarks",
                 "@InvMode", "@IsImpInv", "@Remarks", "@iRow", "@SessionID"},
                {_Staged(0), _Staged(1), "VND", 1D, "", _Staged(2), _Staged(2), 0D, 0D, "", "", "", "", "", "", "", "", "", DBNull.Value, "", "", "", "", "", False, "",
                 _Staged(3), _Session}, True)
        Next
        ' Saving request DP1 flags BUY1 as having a request and keeps one line, DPL1.
        Assert.True(Data.JS_fExecuteNonQuery("CB_spPRRequest_Save",
            {"@MRowID", "@DocumentID", "@DocumentDate", "@RequestDate", "@MemoVN", "@MemoEG", "@OrglID", "@OrglRate", "@ObjectID", "@ProfileID",
             "@BranchID", "@TransID", "@PRTypeID", "@Payer", "@OrglAmt", "@BaseAmt", "@VoucherNumber", "@iApp", "@iStatus", "@AutomaticText",
             "@CreatorID", "@iSave", "@SessionID"},
            {"DP1", "DP1", #12/4/2026#, #12/5/2026#, "Đề nghị", "", "VND", 1D, "NCC1", "", "CN01", "DP", "", "", 500D, 500D, "", 2, 0, "", "ADMIN", 2, _Session}, True))
        Assert.True(CBool(Data.JS_fReturn1Value("SELECT IsHadDRP FROM DM_tblDebtList WHERE DebtID='BUY1'", False)))
        Assert.Equal("1", Data.JS_fReturn1Value("SELECT COUNT(*) FROM CB_tblPRRequestDetail WHERE MRowID='DP1'", True).ToString)
        ' A first payment of 200 leaves 300 of the request to pay; paying that closes it.
        Voucher("PV1", "PV", #12/6/2026#, "1111", "VND", 1D, "331", "NCC1", "BUY1", 200D, "DP1", "DPL1")
        Dim _Picked As String = Funs.JS_NewID()
        Data.JS_fExecuteNonQuery("CB_spPRRequestList_Save", {"@SessionID", "@MRowID"}, {_Picked, "DP1"}, True)
        Dim _Open As DataTable = Data.JS_fReturnDataTable("CB_spPRVoucherDetail_PRQ", {"@SessionID"}, {_Picked}, True)
        Assert.Equal(300D, CDec(_Open.Rows(0)("BaseAmt1")))
        Assert.Equal("331", _Open.Rows(0)("OffAcctID1"))
        ' PV2 pays the remaining 300, which closes DP1 and brings BUY1 to 0.
        Voucher("PV2", "PV", #12/7/2026#, "1111", "VND", 1D, "331", "NCC1", "BUY1", 300D, "DP1", "DPL1")
        Assert.True(CBool(Data.JS_fReturn1Value("SELECT IsClosed FROM CB_tblPRRequest WHERE MRowID='DP1'", False)))
        Assert.Equal(0D, Bal("BUY1"))
        ' Deleting a payment opens its part of the debt again.
        Assert.True(Data.JS_fExecuteNonQuery("CB_spPRVoucher_Del", {"@MRowID"}, {"PV2"}, True))
        ' Deleting PV2 puts its 300 back on BUY1.
        Assert.Equal(300D, Bal("BUY1"))
    End Sub

    <Fact>
    Public Sub CashReports_TotalTheReceiptsAndPaymentsOfTwoVouchers()
        ' In November, cash 1111 receives 800 on 711 (3 Nov) and pays 350 on 642 (9 Nov).
        Voucher("RV5", "RV", #11/3/2026#, "1111", "VND", 1D, "711", "", "", 800D)
        Voucher("PV5", "PV", #11/9/2026#, "1111", "VND", 1D, "642", "", "", 350D)
        ' One session serves all three reports.
        Dim _Session As String = Ledger.Session("CashAcctID", "AccountID='1111'")
        Dim _Keys As String() = {"@SessionID", "@Date1", "@Date2", "@iData"}
        Dim _Trial As DataTable = Ledger.Report("CB_rptCashTrial", "_CB_tmpCashTrial", _Keys, {_Session, #11/1/2026#, #11/30/2026#, 1})
        Assert.Equal(800D, Ledger.Amount(_Trial, "", "Debit"))
        Assert.Equal(350D, Ledger.Amount(_Trial, "", "Credit"))
        ' 800 − 350 gives an ending balance of 450 for the month.
        Assert.Equal(450D, Ledger.Amount(_Trial, "", "BaseEnd"))
        Dim _Book As DataTable = Ledger.Report("CB_rptCashLedger2", "_CB_tmpCashLedger", _Keys, {_Session, #11/1/2026#, #11/30/2026#, 1})
        ' PV5 comes after RV5, so its running balance is 800 − 350 = 450 and its offset account is
        ' 642.
        Assert.Equal(450D, CDec(_Book.Select("DocumentID='PV5'")(0)("BaseEnd")))
        Assert.Equal("642", _Book.Select("DocumentID='PV5'")(0)("OffsetID"))
        ' @ObjectID is passed "%". Only RV5, the receipt, is listed, with its account 711.
        Dim _Receipts As DataTable = Ledger.Report("CB_rptJournalReceipt", "_CB_tmpJournalReceipt", {"@SessionID", "@Date1", "@Date2", "@ObjectID", "@iData"},
                                                   {_Session, #11/1/2026#, #11/30/2026#, "%", 1})
        Assert.Equal(1, _Receipts.Rows.Count)
        Assert.Equal("711", _Receipts.Rows(0)("AccountID"))
    End Sub

    <Fact>
    Public Sub CashBalAdj_BooksTheDifferenceOfACurrencysCashAtTheNewRate()
        ' 100 USD come in on 1112 at 25000, which is 2,500,000 in VND.
        Voucher("RVU", "RV", #10/5/2026#, "1112", "USD", 25000D, "711", "", "", 100D)
        ' Revalued at 26000 on 31 Oct, 100 USD is worth 2,600,000, and the load reports a
        ' difference of 100,000 as −100,000.
        Dim _Adj As DataTable = Data.JS_fReturnDataTable("CB_spCashBalAdj_Load", {"@DateBal", "@BranchID", "@OrglID", "@OrglRate", "@iData"},
                                                         {#10/31/2026#, "CN01", "USD", 26000D, 1}, True)
        Dim _Row As DataRow = _Adj.Rows(0)
        Assert.Equal(-100000D, CDec(_Row("BaseDiff")))
        Dim _Session As String = Funs.JS_NewID()
        ' The loaded difference is staged against 515 under a fresh session, then saved with that
        ' session.
        Data.JS_fExecuteNonQuery("CB_spCashBalAdjTmp_Save",
            {"@MRowID", "@DocumentID", "@DocumentDate", "@OrglID", "@OrglRate", "@MemoVN", "@MemoEG", "@TransID", "@BranchID", "@iData", "@CashAcctID",
             "@OffAcctID", "@BaseDiff", "@PRTypeID", "@JobID", "@CostID", "@ACode1ID", "@ACode2ID", "@ACode3ID", "@ACode4ID", "@ACode5ID", "@Remarks",
             "@AutomaticText", "@SessionID"},
            {_Row("MRowID"), "ADJ1", #10/31/2026#, "USD", 26000D, "Đánh giá lại", "", "RV", "CN01", 1, "1112", "515", _Row("BaseDiff"), "", "", "", "", "",
             "", "", "", "", "", _Session}, True)
        Assert.True(Data.JS_fExecuteNonQuery("CB_spCashBalAdj_Save", {"@SessionID", "@DocumentDate", "@CreatorID"}, {_Session, #10/31/2026#, "ADMIN"}, True))
        Dim _Cash As DataTable = Data.JS_fReturnDataTable("CB_spCashBal_Rate", {"@MRowID", "@AccountID", "@OrglID", "@iData"}, {"", "1112", "USD", 1}, True)
        ' After the save, the balance stays at 100 USD and its base is 2,600,000, the new rate's
        ' value.
        Assert.Equal(100D, CDec(_Cash.Rows(0)("OrglBal")))
        Assert.Equal(2600000D, CDec(_Cash.Rows(0)("BaseBal")))
    End Sub

    ''' <summary>
    ''' A receipt request (DR) typed on its screen: VND picked takes its rate 1, so 500 is 500 in VND; its print lists that request
    ''' alone, not a payment request (DP) beside it.
    ''' </summary>
    <Fact>
    Public Sub ReceiptRequest_InVNDTakesRate1AndPrintsItselfAlone()
        ' A DR profile in VND, and a payment request DPX in the same branch that the print must
        ' leave out.
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID) VALUES ('DR01', N'Đề xuất thu', 'DR', 'VND'); " &
            "INSERT INTO CB_tblPRRequest (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('DPX', 'DPX', '2026-12-09', 'DP', 'CN01')")
        Dim _MRowID As String
        Using _Form As CB_frmReceiptRequest = FATests.Open(Of CB_frmReceiptRequest)("DR")
            FATests.Press(_Form, "JS_ActionBar1_AddClick")
            _MRowID = CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text
            CType(Member(_Form, "cmbOrglID"), JS_ComboEx).Text = "VND"
            ' Choosing VND sets the rate to 1 without it being typed.
            Assert.Equal(1D, CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value)
            CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text = "Thu KH1"
            CType(Member(_Form, "cmbProfileID"), JS_ComboEx).Text = "DR01"
            CType(Member(_Form, "nudOrglAmt"), JS_NumericUpDown).Value = 500
            FATests.Press(_Form, "DataAddRow")
            FATests.Press(_Form, "JS_ActionBar1_SaveClick")
            ' The rate and base amount come back as "1 500": 500 VND at 1.
            Assert.Equal("1 500", Data.JS_fReturnDataTable("SELECT OrglRate, BaseAmt FROM CB_tblPRRequest WHERE MRowID=@ID", {"@ID"}, {_MRowID}, False) _
                .AsEnumerable().Select(Function(r) CDec(r(0)).ToString("0") & " " & CDec(r(1)).ToString("0")).Single())
            FATests.Press(_Form, "JS_ActionBar1_PrintClick")
        End Using
        ' The print opens viewer windows, which are closed so they do not stay open.
        For Each _Viewer As Windows.Forms.Form In Windows.Forms.Application.OpenForms.OfType(Of Cyvotor.FR.FR_frmFRViewer)().ToList()
            _Viewer.Close()
        Next
        ' The print's table, named from OutputName, holds exactly one row, this request, and not
        ' DPX.
        Dim _Printed As DataTable = Data.JS_fReturnDataTable("SELECT MRowID FROM [z" & Common.JS_OutputName & "_CB_rptPRRequest]", False)
        Assert.Equal(_MRowID, _Printed.Rows.Cast(Of DataRow)().Single()("MRowID"))
    End Sub

    ''' <summary>A payee chosen on a line in USD at 25,000, on a payment in USD, leaves the line's VND amount and VAT as they were.</summary>
    <Fact>
    Public Sub PaymentVoucher_APayeeChosenOnAForeignLineKeepsItsVNDAmounts()
        Using _Form As New CB_frmPaymentVoucher With {.MenuAllow = New JS_MenuAllow("PV")}
            Dim _Handle As IntPtr = _Form.Handle
            _Form.GetType().GetMethod("Me_Load", _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
            _Form.Status = JS_eStatus.AddNew
            _Form.GetType().GetMethod("LoadDetail", _Flags).Invoke(_Form, {""})
            ' The payment screen must keep the line's VND amount 2,500,000 and VAT 250,000 after
            ' NCC1 is chosen.
            Assert.Equal({2500000D, 250000D}, PayeeChosen(_Form))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiptVoucher_AnObjectChosenOnAForeignLineKeepsItsVNDAmounts()
        Using _Form As CB_frmReceiptVoucher = NewReceipt(Funs.JS_NewID(), #12/21/2026#, "Thu USD")
            ' The receipt screen must keep the same two amounts.
            Assert.Equal({2500000D, 250000D}, PayeeChosen(_Form))
        End Using
    End Sub

    ''' <summary>The VND amount and VAT of a line of 100 USD at 25,000 with a VAT of 10 USD, once NCC1 is chosen on it, under a document in USD.</summary>
    Private Shared Function PayeeChosen(ByVal _Form As JS_Form) As Decimal()
        ' The document is in USD at 25000, like its line.
        CType(Member(_Form, "cmbOrglID"), JS_ComboEx).Text = "USD"
        CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 25000
        Dim _dt As DataTable = CType(_Form.GetType().GetField("_detailTable", _Flags).GetValue(_Form), DataTable)
        Subs.JS_sDataAddRow(_dt)
        With _dt.Rows(0)
            ' 100 USD at 25000 gives 2,500,000. The VAT of 10 USD gives 250,000. The total of 110
            ' USD gives 2,750,000.
            .Item("OffAcctID1") = "642" : .Item("OrglID") = "USD" : .Item("OrglRate") = 25000D : .Item("OrglAmt1") = 100D : .Item("BaseAmt1") = 2500000D
            .Item("OrglAmt2") = 10D : .Item("BaseAmt2") = 250000D : .Item("OrglAmt") = 110D : .Item("BaseAmt") = 2750000D
        End With
        Dim _Grid As DataGridView = Member(_Form, "dgvDetail")
        ' ObjectID is made the current cell before NCC1 is set, as when a user picks it on the
        ' line.
        _Grid.CurrentCell = _Grid("ObjectID", 0)
        _Grid("ObjectID", 0).Value = "NCC1"
        Return {CDec(_dt.Rows(0)("BaseAmt1")), CDec(_dt.Rows(0)("BaseAmt2"))}
    End Function

    ''' <summary>A revaluation line's remark, accented and longer than 50 characters, is staged whole.</summary>
    <Fact>
    Public Sub CashBalAdj_StagesALinesRemarkWhole()
        Dim _Remark As String = "Đánh giá lại số dư tiền mặt ngoại tệ cuối tháng theo tỷ giá mới"
        Using _Form As CB_frmCashBalAdj = FATests.Open(Of CB_frmCashBalAdj)("CBA")
            ' The row is built by SQL Server with the remark passed as a parameter, so the accents
            ' reach the table intact.
            Dim _dt As DataTable = Data.JS_fReturnDataTable("SELECT 'ADJR' AS MRowID, 'ADJR' AS DocumentID, 'PV' AS TransID, '1112' AS AccountID, " &
                                                            "-1000 AS BaseDiff, '' AS PRTypeID, @Remarks AS Remarks, '' AS AutomaticText", {"@Remarks"}, {_Remark}, False)
            ' The row is marked unchanged, as in a table just loaded. SaveDetail must stage it
            ' anyway.
            _dt.AcceptChanges()
            ' The screen's _dt is replaced by this one-row table before SaveDetail runs.
            GetType(CB_frmCashBalAdj).GetField("_dt", _Flags).SetValue(_Form, _dt)
            Dim _Session As String = Funs.JS_NewID()
            Assert.True(CBool(GetType(CB_frmCashBalAdj).GetMethod("SaveDetail", _Flags).Invoke(_Form, {_Session})))
            ' The staged remark must equal the whole text, with no part cut off.
            Assert.Equal(_Remark, Data.JS_fReturn1Value("SELECT Remarks FROM CB_tblCashBalAdjTmp WHERE SessionID='" & _Session & "'", False))
        End Using
    End Sub
End Class
