Imports System.Linq
Imports System.Reflection
Imports Cyvotor.GJ
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The ledger (005_CyvotorGJ) and what reads it: accounts, objects and the cash voucher, journal entry and request kinds
''' the tests of GJ, CB, DM and TX post with, and their entries, saved through the procedures the screens call.
''' </summary>
Public Module Ledger
    ''' <summary>
    ''' Seeds the shared accounts, objects, USD rate and profiles only once. Account 1111 existing
    ''' means the seed ran, so a second test class on the same database inserts no duplicate keys.
    ''' </summary>
    Public Sub Master()
        If Data.JS_fReturnDataTable("SELECT AccountID FROM CF_tblAccountList WHERE AccountID='1111'", False).Rows.Count > 0 Then Exit Sub
        ' Accounts 1111 and 1112 are marked cash and 131 and 331 debt accounts. The UPDATE then
        ' flags 1331 and 33311 as VAT accounts.
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblAccountList (AccountID, AccountName, IsCash, IsDebt) VALUES ('1111', N'Tiền mặt', 1, 0), " &
            "('1112', N'Tiền mặt USD', 1, 0), ('131', N'Phải thu', 0, 1), ('331', N'Phải trả', 0, 1), ('1331', N'Thuế vào', 0, 0), " &
            "('33311', N'Thuế ra', 0, 0), ('156', N'Hàng', 0, 0), ('4212', N'Lợi nhuận', 0, 0), ('511', N'Doanh thu', 0, 0), " &
            "('515', N'Lãi tỷ giá', 0, 0), ('642', N'Chi phí', 0, 0), ('711', N'Thu khác', 0, 0), ('911', N'Kết quả', 0, 0); " &
            "UPDATE CF_tblAccountList SET IsVAT = 1 WHERE AccountID IN ('1331', '33311'); " &
            "INSERT INTO CF_tblObjectList (ObjectID, ObjectName) VALUES ('KH1', N'Khách 1'), ('KH2', N'Khách 2'), ('NCC1', N'Nhà cung cấp'); " &
            "INSERT INTO CF_tblForgList (ForgID, ForgName, ToDayRate) VALUES ('USD', N'Đô la', 25000); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID) VALUES ('GJ01', N'Bút toán', 'GJ', 'VND'), ('RV01', N'Thu', 'RV', 'VND')")
    End Sub

    ''' <summary>Saves entry @MRowID dated _Date with lines (account, offset, object, debit, credit) as its screen does.</summary>
    Public Sub Entry(ByVal _MRowID As String, ByVal _Date As Date, ByVal _iData As Byte, ParamArray _Lines()() As Object)
        ' A fresh session ID per entry keeps this entry's temporary lines apart from any other
        ' entry's, since the header save gathers its lines by session.
        Dim _Session As String = Funs.JS_NewID()
        For i As Integer = 0 To _Lines.Length - 1
            ' Lines are numbered from 1 in the order given. SRowID and the job, cost, code and
            ' remark fields are left empty.
            Assert.True(Data.JS_fExecuteNonQuery("GJ_spJournalEntryDetailTmp_Save",
                {"@SRowID", "@AccountID", "@OffsetID", "@ObjectID", "@Debit", "@Credit", "@JobID", "@CostID", "@ACode1ID", "@ACode2ID", "@ACode3ID",
                 "@ACode4ID", "@ACode5ID", "@Remarks", "@iRow", "@SessionID"},
                {"", _Lines(i)(0), _Lines(i)(1), _Lines(i)(2), _Lines(i)(3), _Lines(i)(4), "", "", "", "", "", "", "", "", i + 1, _Session}, True))
        Next
        ' DocumentID and the Vietnamese memo both take the MRowID, with profile GJ01, branch CN01
        ' and kind GJ. _iData picks the data book, as the report test below varies it with 0, 1
        ' and 2.
        Assert.True(Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Save",
            {"@MRowID", "@DocumentID", "@DocumentDate", "@MemoVN", "@MemoEG", "@ObjectID", "@ProfileID", "@BranchID", "@TransID", "@SystemID",
             "@iData", "@iApp", "@iStatus", "@AutomaticText", "@CreatorID", "@iSave", "@SessionID"},
            {_MRowID, _MRowID, _Date, _MRowID, "", "", "GJ01", "CN01", "GJ", "", _iData, 2, 0, "", "ADMIN", 2, _Session}, True))
    End Sub

    ''' <summary>The open debts of _Object on _Date as tab 7 of a voucher of kind _TransID opens them (AL_frmDebtBalList), _Ticked ticked as
    ''' a click on their box does, then Chọn.</summary>
    Public Function PickDebts(ByVal _TransID As String, ByVal _Object As String, ByVal _Date As Date, ByVal ParamArray _Ticked() As String) As ALL.AL_frmDebtBalList
        ' The list opens for branch CN01 and data book 1 on _Date, with MenuAllow built from the
        ' same voucher kind as TransID.
        PickDebts = New ALL.AL_frmDebtBalList With {.TransID = _TransID, .MenuAllow = New JS_MenuAllow(_TransID), .BranchID = "CN01", .ObjectID = _Object,
                                                   .CBDate = _Date, .iData = 1, .Memo = "Công nợ " & _Object}
        PickDebts.Show()
        ' DoEvents lets the list's load fill the grid before its rows are read.
        Application.DoEvents()
        Dim _Grid As JS_Grid = PickDebts.GetType().GetProperty("dgvList", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(PickDebts, Nothing)
        For i As Integer = 0 To _Grid.RowCount - 1
            ' Only rows whose DebtID appears in _Ticked are ticked, so an ID that is not listed
            ' ticks nothing.
            If Not _Ticked.Contains(CStr(_Grid("DebtID", i).Value)) Then Continue For
            Tick(_Grid, i)
        Next
        ' JS_ActionBar1_EditClick is the Chọn button. The form is returned still undisposed, so
        ' callers wrap it in Using and read its RowID first.
        PickDebts.GetType().GetMethod("JS_ActionBar1_EditClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(PickDebts, {PickDebts, EventArgs.Empty})
    End Function

    ''' <summary>Ticks the box of row _Row of a picker's Selected column as a click on it does, leaving the cell in its edit.</summary>
    Public Sub Tick(ByVal _Grid As DataGridView, ByVal _Row As Integer)
        _Grid.CurrentCell = _Grid("Selected", _Row)
        ' BeginEdit puts the check box in its editing state, so the value set next is an edit
        ' value and not yet the cell's stored value.
        _Grid.BeginEdit(True)
        CType(_Grid.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
        ' NotifyCurrentCellDirty raises the grid's CurrentCellDirtyStateChanged, the same event a
        ' real click raises, so the picker's handlers for that event see the tick.
        _Grid.NotifyCurrentCellDirty(True)
    End Sub

    ''' <summary>The session's picks: every branch and the accounts matching _Fillter under CFID _CFID.</summary>
    Public Function Session(ByVal _CFID As String, ByVal _Fillter As String) As String
        ' The new ID is both the return value and the key of the two rows saved here.
        Session = Funs.JS_NewID()
        ' The first row, CFID BranchID with code %, opens every branch. The second narrows _CFID
        ' by _Fillter; the closing test passes an empty filter.
        Data.JS_fExecuteNonQuery("AP_spSessionList_2Save", {"@SessionID", "@UserID", "@CFID", "@CodeID", "@SQLFillter", "@iAllow"},
                                 {Session, "ADMIN", "BranchID", "%", "", 1}, True)
        Data.JS_fExecuteNonQuery("AP_spSessionList_2Save", {"@SessionID", "@UserID", "@CFID", "@CodeID", "@SQLFillter", "@iAllow"},
                                 {Session, "ADMIN", _CFID, "%", _Fillter, 1}, True)
    End Function

    ''' <summary>Runs report _SP and reads its scratch table z(OutputName)_Name back.</summary>
    Public Function Report(ByVal _SP As String, ByVal _Name As String, ByVal _Keys As String(), ByVal _Values As Object()) As DataTable
        ' @OutputName is appended to the caller's keys and values, so every report writes to a
        ' scratch table of this run. _Name carries its own leading underscore, for example
        ' _GJ_tmpAccountTrial.
        Assert.True(Data.JS_fExecuteNonQuery(_SP, _Keys.Concat({"@OutputName"}).ToArray(), _Values.Concat({Common.JS_OutputName}).ToArray(), True))
        Return Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & _Name & "]", False)
    End Function

    ''' <summary>
    ''' DataTable.Compute sums _Col over the rows matching _Where, and an empty _Where sums every
    ''' row. If no row matches, Compute gives DBNull, which CDec cannot convert, so the test fails
    ''' there.
    ''' </summary>
    Public Function Amount(ByVal _dt As DataTable, ByVal _Where As String, ByVal _Col As String) As Decimal
        Return CDec(_dt.Compute("SUM(" & _Col & ")", _Where))
    End Function
End Module

''' <summary>
''' 005_CyvotorGJ: a journal entry saved through its screen posts its lines and raises the debts of its debt lines; an
''' unbalanced entry is refused; its debt tab offsets a customer's debt against a vendor's; a drill-down brings an entry
''' back; the ledger of one account picked holds it alone; the account reports total what was posted, the closing carries the period's income and
''' expenses into the profit, and a report reads the entries of its data book.
''' </summary>
Public Class GJTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable
    ''' <summary>
    ''' NonPublic is included because the screens' handlers and controls are reached by name, and
    ''' those members are not public.
    ''' </summary>
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Design mode is turned off for the life of each test instance and turned back on in Dispose.
    ''' Master seeds the ledger data every test here posts against.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
        Ledger.Master()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' Looks the method up by name on the object's runtime type. A name that matches no method
    ''' gives Nothing and a NullReferenceException, not a clear failure.
    ''' </summary>
    Private Shared Function Run(ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        Return _Obj.GetType().GetMethod(_Name, _Flags).Invoke(_Obj, _Args)
    End Function
    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function

    ''' <summary>The entry screen loaded and in Add, with the description and the lines (account, object, debit, credit).</summary>
    Private Shared Function NewEntry(ByVal _Memo As String, ParamArray _Lines()() As Object) As GJ_frmJournalEntry
        ' Builds the form without showing it. Reading Handle creates its window so its controls
        ' exist, and Me_Load runs directly.
        Dim _Form As New GJ_frmJournalEntry With {.MenuAllow = New JS_MenuAllow("GJ")}
        Dim _Handle As IntPtr = _Form.Handle
        Run(_Form, "Me_Load", _Form, EventArgs.Empty)
        ' Status is set to AddNew before the fields are filled, mirroring the state the screen's
        ' Add button leaves it in.
        _Form.Status = JS_eStatus.AddNew
        CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text = Funs.JS_NewID()
        CType(Member(_Form, "cldDocumentDate"), JS_Date).Value = #12/10/2026#
        CType(Member(_Form, "cmbBranchID"), JS_ComboEx).Text = "CN01"
        CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text = _Memo
        CType(Member(_Form, "cmbProfileID"), JS_ComboEx).Text = "GJ01"
        ' LoadDetail with an empty key runs before lines are appended, so only the lines passed in
        ' are added to the _dtDetail table read next.
        Run(_Form, "LoadDetail", "")
        Dim _dt As DataTable = CType(_Form.GetType().GetField("_dtDetail", _Flags).GetValue(_Form), DataTable)
        For Each _Line As Object() In _Lines
            ' JS_sDataAddRow appends a row, and the With block fills the last row, which is the
            ' one just added.
            Subs.JS_sDataAddRow(_dt)
            With _dt.Rows(_dt.Rows.Count - 1)
                .Item("AccountID") = _Line(0) : .Item("ObjectID") = _Line(1) : .Item("Debit") = _Line(2) : .Item("Credit") = _Line(3)
            End With
        Next
        Return _Form
    End Function

    <Fact>
    Public Sub JournalEntry_SavedFromItsScreenPostsItsLinesAndTheDebtTheyRaise()
        ' The lines balance: 1100 debited to 131 for KH1 against 1000 + 100 credited to 511 and
        ' 33311.
        Using _Form As GJ_frmJournalEntry = NewEntry("Bán KH1", New Object() {"131", "KH1", 1100D, 0D}, New Object() {"511", "", 0D, 1000D},
                                                     New Object() {"33311", "", 0D, 100D})
            Run(_Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
            Dim _MRowID As String = CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text
            Dim _Lines As DataTable = Data.JS_fReturnDataTable("GJ_spJournalEntryDetail_Load", {"@MRowID"}, {_MRowID}, True)
            Assert.Equal(3, _Lines.Rows.Count)
            Assert.Equal(1100D, Ledger.Amount(_Lines, "AccountID='131'", "Debit"))
            ' The debt line's DebtID is the entry's own MRowID, and the same ID keys the new row
            ' in DM_tblDebtList read next.
            Assert.Equal(_MRowID, _Lines.Select("AccountID='131'")(0)("DebtID"))
            Dim _Debt As DataTable = Data.JS_fReturnDataTable("SELECT ObjectID, BaseAmt, BaseBal FROM DM_tblDebtList WHERE DebtID=@ID", {"@ID"}, {_MRowID}, False)
            Assert.Equal("KH1", _Debt.Rows(0)("ObjectID"))
            ' The whole 1100 debit is still open, as nothing has paid it yet.
            Assert.Equal(1100D, CDec(_Debt.Rows(0)("BaseBal")))
            Assert.True(CBool(Data.JS_fReturn1Value("SELECT IsPosted FROM GJ_tblJournalEntry WHERE MRowID='" & _MRowID & "'", False)))
        End Using
    End Sub

    <Fact>
    Public Sub JournalEntry_SavedInTheSessionCloses()
        Dim _Form As New GJ_frmJournalEntry With {.MenuAllow = New JS_MenuAllow("GJ")}
        ' Unlike NewEntry, the form is shown and put in Add through its own button, so the
        ' handlers run as for a user.
        _Form.Show()
        Application.DoEvents()
        Run(_Form, "JS_ActionBar1_AddClick", _Form, EventArgs.Empty)
        CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text = "Đóng"
        CType(Member(_Form, "cmbProfileID"), JS_ComboEx).Text = "GJ01"
        Dim _dt As DataTable = CType(_Form.GetType().GetField("_dtDetail", _Flags).GetValue(_Form), DataTable)
        For Each _Line As Object() In {New Object() {"642", 50D, 0D}, New Object() {"1111", 0D, 50D}}
            Subs.JS_sDataAddRow(_dt)
            With _dt.Rows(_dt.Rows.Count - 1)
                .Item("AccountID") = _Line(0) : .Item("Debit") = _Line(1) : .Item("Credit") = _Line(2)
            End With
        Next
        Run(_Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
        ' The status combo reads 0 after the save, the same iStatus value Ledger.Entry saves with.
        Assert.Equal("0", CType(Member(_Form, "cmbiStatus"), JS_ComboEx).Text)
        _Form.Close()
        ' Close disposes a modeless form only when the close goes through, so IsDisposed confirms
        ' that nothing kept the saved form open.
        Assert.True(_Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub JournalEntry_RefusesDebitsThatDoNotTotalTheCredits()
        ' Debits of 500 against credits of 400 differ by 100, so BefSave must return False before
        ' anything is saved.
        Using _Form As GJ_frmJournalEntry = NewEntry("Lệch", New Object() {"642", "", 500D, 0D}, New Object() {"1111", "", 0D, 400D})
            Assert.False(CBool(Run(_Form, "BefSave")))
            ' The refusal is shown as an error text on the Debit cell of the totals row under the
            ' detail grid.
            Assert.NotEqual("", CType(Member(_Form, "dgvDetail"), JS_GridX).GridBottom.Item("Debit", 0).ErrorText)
        End Using
    End Sub

    <Fact>
    Public Sub JournalEntry_OffsetsADebtOfACustomerAgainstOneOfAVendorPickedOnItsDebtTab()
        ' OFS1 leaves KH1 owing 600 on 131. OFS2 leaves 400 owed to NCC1 on 331.
        Ledger.Entry("OFS1", #1/5/2026#, 1, New Object() {"131", "511", "KH1", 600D, 0D}, New Object() {"511", "131", "", 0D, 600D})
        Ledger.Entry("OFS2", #1/6/2026#, 1, New Object() {"156", "331", "", 400D, 0D}, New Object() {"331", "156", "NCC1", 0D, 400D})
        Using _Form As GJ_frmJournalEntry = NewEntry("Bù trừ KH1 - NCC1")
            ' Each object's one open debt, ticked where its list opens.
            For Each _Debt As String() In {New String() {"KH1", "OFS1"}, New String() {"NCC1", "OFS2"}}
                Using _List As ALL.AL_frmDebtBalList = Ledger.PickDebts("GJ", _Debt(0), #1/31/2026#, _Debt(1))
                    ' LoadDebt takes the picker's RowID and adds lines that clear each picked
                    ' debt: a 600 credit for OFS1 and a 400 debit for OFS2.
                    Run(_Form, "LoadDebt", _List.RowID)
                End Using
            Next
            Dim _dt As DataTable = CType(_Form.GetType().GetField("_dtDetail", _Flags).GetValue(_Form), DataTable)
            Assert.Equal(600D, Ledger.Amount(_dt, "DebtID='OFS1'", "Credit"))
            Assert.Equal(400D, Ledger.Amount(_dt, "DebtID='OFS2'", "Debit"))
            ' Cutting OFS1's credit to 400 balances the entry at 400 against 400, and it leaves
            ' 600 - 400 = 200 of KH1's debt open, while NCC1's 400 is fully cleared.
            _dt.Select("DebtID='OFS1'")(0)("Credit") = 400D
            Run(_Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
        End Using
        Assert.Equal(200D, CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='OFS1'", False)))
        Assert.Equal(0D, CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='OFS2'", False)))
    End Sub

    <Fact>
    Public Sub JournalEntry_OpenOnItsLastEntryShowsTheEntryADrillDownBringsItBackFor()
        Ledger.Entry("T1", #12/1/2026#, 1, New Object() {"642", "1111", "", 10D, 0D}, New Object() {"1111", "642", "", 0D, 10D})
        Ledger.Entry("T2", #12/2/2026#, 1, New Object() {"642", "1111", "", 20D, 0D}, New Object() {"1111", "642", "", 0D, 20D})
        Using _Form As New GJ_frmJournalEntry With {.MenuAllow = New JS_MenuAllow("GJ")}
            _Form.Show()
            Application.DoEvents()
            Dim _Grid As JS_GridX = Member(_Form, "dgvList")
            ' Its list holds every entry, the last one current.
            Run(_Form, "Find", "", "")
            _Grid.CurrentCell = _Grid(_Grid.CurrentCell.ColumnIndex, _Grid.RowCount - 1)
            ' A report's drill-down hands the open screen the entry and brings it to the front (JS_FormLoaded).
            _Form.MenuRun = New JS_MenuRun With {.MenuID = "GJ", .RowID = "T1", .IsThrilldown = True}
            ' Me_Activated is what reads the drill-down MenuRun. The shown entry switches from the
            ' current last row to T1.
            Run(_Form, "Me_Activated", _Form, EventArgs.Empty)
            Assert.Equal("T1", CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AccountLedger_OfTheOneAccountPickedInItsListHoldsThatAccountAlone()
        ' L1 posts 250 to 131 for KH2 against 511. Only the 131 side may appear in the ledger.
        Ledger.Entry("L1", Today, 1, New Object() {"131", "511", "KH2", 250D, 0D}, New Object() {"511", "131", "", 0D, 250D})
        Using _Form As New GJ_rptAccountLedger With {.MenuAllow = New JS_MenuAllow("GJY14")}
            _Form.Show()
            Application.DoEvents()
            Dim _Accounts As ALL.CF_AccountSelect = Member(_Form, "CF_AccountSelect1")
            _Accounts.Value = 3
            ' The list the box's button opens: read, 131 ticked, Chọn.
            Dim _Picker As New Timer With {.Interval = 200}
            AddHandler _Picker.Tick, Sub()
                                         Dim _List As ALL.JS_frmListSelect = Application.OpenForms.OfType(Of ALL.JS_frmListSelect)().FirstOrDefault()
                                         If _List Is Nothing Then Exit Sub
                                         ' The timer stops before acting, so a later tick cannot
                                         ' press the list's buttons a second time.
                                         _Picker.Stop()
                                         ' AddClick loads the list's rows before 131 can be found
                                         ' and ticked. First throws if 131 is not listed.
                                         Run(_List, "JS_ActionBar1_AddClick", _List, EventArgs.Empty)
                                         Dim _Grid As JS_Grid = Member(_List, "dgvList")
                                         Ledger.Tick(_Grid, _Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("AccountID").Value) = "131").Index)
                                         Run(_List, "JS_ActionBar1_EditClick", _List, EventArgs.Empty)
                                     End Sub
            _Picker.Start()
            Run(_Accounts, "txtList_ButtonCustomClick", _Accounts, EventArgs.Empty)
            FATests.Print(_Form)
        End Using
        Dim _Book As DataTable = Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & "_GJ_tmpAccountLedger]", False)
        Assert.Contains(_Book.Rows.Cast(Of DataRow)(), Function(r) CStr(r("MRowID")) = "L1")
        ' Every row, not just L1's, must carry account 131, so any 511 row fails the test.
        Assert.All(_Book.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal("131", r("AccountID")))
    End Sub

    <Fact>
    Public Sub AccountReports_TotalAndRunTheBalanceOfTwoEntries()
        Ledger.Entry("R1", #2/3/2026#, 1, New Object() {"1111", "711", "", 300D, 0D}, New Object() {"711", "1111", "", 0D, 300D})
        Ledger.Entry("R2", #2/9/2026#, 1, New Object() {"642", "1111", "", 120D, 0D}, New Object() {"1111", "642", "", 0D, 120D})
        ' The session limits the accounts to 1111, so only R1's 300 debit and R2's 120 credit on
        ' cash are counted.
        Dim _Session As String = Ledger.Session("AccountID", "AccountID='1111'")
        Dim _Keys As String() = {"@SessionID", "@Date1", "@Date2", "@iData"}
        Dim _Trial As DataTable = Ledger.Report("GJ_rptAccountTrial", "_GJ_tmpAccountTrial", _Keys, {_Session, #2/1/2026#, #2/28/2026#, 1})
        Assert.Equal(300D, Ledger.Amount(_Trial, "", "Debit"))
        Assert.Equal(120D, Ledger.Amount(_Trial, "", "Credit"))
        ' Closing debit is 300 - 120 = 180.
        Assert.Equal(180D, Ledger.Amount(_Trial, "", "CloseDebit"))
        ' From 5 February the first entry is the opening balance.
        Dim _Book As DataTable = Ledger.Report("GJ_rptAccountLedger", "_GJ_tmpAccountLedger", _Keys.Concat({"@iOption"}).ToArray(),
                                               {_Session, #2/5/2026#, #2/28/2026#, 1, 2})
        ' R1 falls before the ledger's start date, so it is folded into the opening balance. R2 is
        ' the single row left: 300 opening, less 120, gives 180.
        Assert.Equal(1, _Book.Rows.Count)
        Assert.Equal(300D, CDec(_Book.Rows(0)("OpenBal")))
        Assert.Equal(180D, CDec(_Book.Rows(0)("Balance")))
    End Sub

    <Fact>
    Public Sub Closing_CarriesThePeriodsIncomeAndExpensesIntoTheProfit()
        Ledger.Entry("C1", #3/4/2026#, 1, New Object() {"131", "511", "KH2", 800D, 0D}, New Object() {"511", "131", "", 0D, 800D})
        Ledger.Entry("C2", #3/8/2026#, 1, New Object() {"642", "1111", "", 300D, 0D}, New Object() {"1111", "642", "", 0D, 300D})
        ' The closing is calculated for the one period holding C1 (800 revenue) and C2 (300
        ' expense).
        Assert.True(Data.JS_fExecuteNonQuery("GJ_spClosingEntry_Calc", {"@PeriodID1", "@PeriodID2", "@CreatorID"}, {"2026/03", "2026/03", "ADMIN"}, True))
        Dim _Bal As DataTable = Data.JS_fReturnDataTable("SELECT D.AccountID, SUM(D.Debit - D.Credit) AS Bal FROM GJ_tblJournalEntryDetail D " &
            "JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID WHERE G.PeriodID = '2026/03' GROUP BY D.AccountID", False)
        ' After closing, 511, 642 and 911 net to zero together for the period.
        Assert.Equal(0D, Ledger.Amount(_Bal, "AccountID IN ('511', '642', '911')", "Bal"))
        ' The profit of 800 - 300 = 500 lands on 4212 as a credit, hence -500 as debit minus
        ' credit.
        Assert.Equal(-500D, Ledger.Amount(_Bal, "AccountID='4212'", "Bal"))
        ' The income statement still shows the period's revenue and profit; the balance sheet balances.
        Dim _Session As String = Ledger.Session("AccountID", "")
        Dim _PL As DataTable = Ledger.Report("GJ_rptFinancialReportPL15", "_GJ_tmpFinancialReportPL15", {"@SessionID", "@PeriodID1", "@PeriodID2", "@iData"},
                                             {_Session, "2026/03", "2026/03", 1})
        Assert.Equal(800D, Ledger.Amount(_PL, "LineID='01'", "Amount2"))
        Assert.Equal(500D, Ledger.Amount(_PL, "LineID='60'", "Amount2"))
        Dim _BS As DataTable = Ledger.Report("GJ_rptFinancialReportBS15", "_GJ_tmpFinancialReportBS15", {"@SessionID", "@Date1", "@Date2", "@iData"},
                                             {_Session, #2/28/2026#, #3/31/2026#, 1})
        Assert.Equal(Ledger.Amount(_BS, "LineID='270'", "Amount2"), Ledger.Amount(_BS, "LineID='440'", "Amount2"))
    End Sub

    <Fact>
    Public Sub Reports_ReadTheEntriesOfTheirDataBook()
        ' B0 goes to book 0 with 70 and B2 to book 2 with 5, both on 642 and within the month
        ' reported.
        Ledger.Entry("B0", #4/2/2026#, 0, New Object() {"642", "1111", "", 70D, 0D}, New Object() {"1111", "642", "", 0D, 70D})
        Ledger.Entry("B2", #4/3/2026#, 2, New Object() {"642", "1111", "", 5D, 0D}, New Object() {"1111", "642", "", 0D, 5D})
        Dim _Session As String = Ledger.Session("AccountID", "AccountID='642'")
        Dim _Keys As String() = {"@SessionID", "@Date1", "@Date2", "@iData"}
        ' 0 the management book, 2 the financial book, 1 one book: all of them.
        Assert.Equal(75D, Ledger.Amount(Ledger.Report("GJ_rptAccountTrial", "_GJ_tmpAccountTrial", _Keys, {_Session, #4/1/2026#, #4/30/2026#, 0}), "", "Debit"))
        ' Book 2 counts only B2's 5.
        Assert.Equal(5D, Ledger.Amount(Ledger.Report("GJ_rptAccountTrial", "_GJ_tmpAccountTrial", _Keys, {_Session, #4/1/2026#, #4/30/2026#, 2}), "", "Debit"))
        Assert.Equal(75D, Ledger.Amount(Ledger.Report("GJ_rptAccountTrial", "_GJ_tmpAccountTrial", _Keys, {_Session, #4/1/2026#, #4/30/2026#, 1}), "", "Debit"))
    End Sub

    ' GJ_frmRePost: None leaves None ticked, and a run from the screen is logged once.
    <Fact>
    Public Sub RePost_NoneTicksNoneAndARunFromTheScreenIsLoggedOnce()
        ' Only the difference in the audit count is checked, so Exec rows logged for this menu
        ' before this test do not matter.
        Dim _Logged = Function() CInt(Data.JS_fReturnDataTable("SELECT COUNT(*) FROM UT_tblAuditLog WHERE MenuID='GZP' AND ActionID='Exec'", False).Rows(0)(0))
        Dim _Before As Integer = _Logged()
        Using _Form As New GJ_frmRePost With {.MenuAllow = New JS_MenuAllow("GZP")}
            _Form.Show()
            Application.DoEvents()
            Run(_Form, "chkNone_Click", _Form, EventArgs.Empty)
            Assert.True(CType(Member(_Form, "chkNone"), CheckBox).Checked)
            Assert.False(CType(Member(_Form, "chkAll"), CheckBox).Checked)
            ' Pressing run starts the background worker, and its work and completion are waited
            ' for below.
            Run(_Form, "JS_ActionBar1_AddClick", _Form, EventArgs.Empty)
            Dim _Worker As ComponentModel.BackgroundWorker = Member(_Form, "bwk")
            Dim _Until As Date = Now.AddSeconds(60)
            ' Messages are pumped while waiting, so the worker's completion, which runs through
            ' the UI message loop, can happen. The wait gives up after 60 seconds, and the
            ' assertion below then fails.
            Do While _Worker.IsBusy AndAlso Now < _Until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            ' One more DoEvents handles anything the completion posted after the loop's last
            ' check.
            Application.DoEvents()
            Assert.False(_Worker.IsBusy)
        End Using
        ' Exactly one new Exec row for GZP: a run pressed once from the screen is logged once, not
        ' twice.
        Assert.Equal(_Before + 1, _Logged())
    End Sub
End Class
