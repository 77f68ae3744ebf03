Imports System.Reflection
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 007_CyvotorCZ: the voucher a document's screen prints through MenuCZ.JS_PrintCZ carries the saved document's lines and
''' totals.
''' </summary>
Public Class CZTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' Runs before each test with the same session setup as the other fixture classes, then calls
    ''' Ledger.Master.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
        Ledger.Master()
    End Sub

    ''' <summary>
    ''' Sets JS_IsDesignMode back to True after each test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    <Fact>
    Public Sub CashVoucher_PrintsTheSavedVouchersLinesAndTotal()
        ' A receipt of two lines, staged and saved as CB_frmReceiptVoucher saves it.
        Dim _Session As String = Funs.JS_NewID()
        ' Each line is account, object and amount; 400 and 100 add up to the 500 that the voucher
        ' header carries below.
        Dim _Lines()() As Object = {New Object() {"131", "KH1", 400D}, New Object() {"711", "", 100D}}
        ' Both lines are staged under one session, with iRow 1 and 2 fixing the order in which the
        ' print is read.
        For i As Integer = 0 To 1
            Assert.True(Data.JS_fExecuteNonQuery("CB_spPRVoucherDetailTmp_Save",
                {"@SRowID", "@DPRMRowID", "@DPRDRowID", "@OffAcctID1", "@ObjectID", "@DebtID", "@OrglID", "@OrglRate", "@VATID", "@OffAcctID2",
                 "@OrglAmt1", "@BaseAmt1", "@OrglAmt2", "@BaseAmt2", "@OrglAmt", "@BaseAmt", "@JobID", "@CostID", "@ACode1ID", "@ACode2ID", "@ACode3ID",
                 "@ACode4ID", "@ACode5ID", "@InvForm", "@InvCode", "@InvSeri", "@InvNo", "@InvDate", "@InvName", "@InvAddress", "@TaxCode",
                 "@InvRemarks", "@InvMode", "@IsImpInv", "@Remarks", "@iRow", "@SessionID"},
                {"", "", "", _Lines(i)(0), _Lines(i)(1), "", "VND", 1D, "", "", _Lines(i)(2), _Lines(i)(2), 0D, 0D, _Lines(i)(2), _Lines(i)(2), "", "",
                 "", "", "", "", "", "", "", "", "", DBNull.Value, "", "", "", "", "", False, "", i + 1, _Session}, True))
        Next
        ' The header save passes the same session as the staged lines, and its 500 equals their
        ' sum.
        Assert.True(Data.JS_fExecuteNonQuery("CB_spPRVoucher_Save",
            {"@MRowID", "@DocumentID", "@DocumentDate", "@MemoVN", "@MemoEG", "@OrglID", "@OrglRate", "@ObjectID", "@ProfileID", "@BranchID",
             "@TransID", "@CashAcctID", "@PRTypeID", "@Payer", "@OrglAmt", "@BaseAmt", "@VoucherCount", "@VoucherNumber", "@BankVoucher", "@ShiftID",
             "@iData", "@iApp", "@iStatus", "@AutomaticText", "@CreatorID", "@iSave", "@SessionID"},
            {"CZRV1", "RV-CZ1", #12/4/2026#, "Thu KH1", "", "VND", 1D, "KH1", "", "CN01", "RV", "1111", "", "", 500D, 500D, "1", "", "", "",
             1, 2, 0, "", "ADMIN", 2, _Session}, True))
        ' The screen's print lists the voucher under a session and hands it to CZ_frmCashVoucher.
        Dim _List As New AP_DocumentList With {.SessionID = Funs.JS_NewID()}
        ' The print finds the voucher through a new session: RowAdd lists CZRV1, and Save stores
        ' that list under the session.
        _List.RowAdd("CZRV1") : _List.Save()
        Using _Form As New CZ_frmCashVoucher
            Dim _Run As New JS_MenuRun With {.MenuID = "RV", .SessionID = _List.SessionID}
            ' RunSP is private, so it is called by reflection with a run carrying the menu RV and
            ' the list's session, and it must return True.
            Assert.True(CBool(_Form.GetType().GetMethod("RunSP", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Form, {_Run})))
        End Using
        ' The print's rows land in a table named from z, the output name and _CZ_tmpCashVoucher,
        ' read in iRow order.
        Dim _Print As DataTable = Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & "_CZ_tmpCashVoucher] ORDER BY iRow", False)
        Assert.Equal(2, _Print.Rows.Count)
        Assert.Equal({"131", "711"}, {_Print.Rows(0)("OffAcctID1"), _Print.Rows(1)("OffAcctID1")})
        Assert.Equal(500D, CDec(_Print.Compute("SUM(BaseAmt)", "")))
        ' DocBaseAmt on the second line is the voucher's 500 total, not that line's 100.
        Assert.Equal(500D, CDec(_Print.Rows(1)("DocBaseAmt")))
        Assert.Equal("Khách 1", _Print.Rows(0)("ObjectName"))
    End Sub
End Class
