Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.ALL
Imports Cyvotor.FA
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' 018_CyvotorFA against the SQL Server stand-in, through its screens' own handlers: opening cards saved, depreciated
''' by period and reported; and the amount rules of the asset vouchers: a line's amount, discount, import tax and VAT
''' follow from its quantity and unit price, and the price from the amount.
''' </summary>
Public Class FATests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' xUnit builds a new FATests for each test and disposes it afterwards. So each test starts
    ''' connected as an administrator in CN01 with JS_IsDesignMode False, and Dispose sets the flag
    ''' back to True.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
        Common.JS_IsDesignMode = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    ''' <summary>
    ''' Public is included so that Press and the private field reads find members of any visibility.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>
    ''' Searches nested containers and takes the first match; a name with no match throws on the
    ''' index.
    ''' </summary>
    Private Shared Function Ctl(ByVal _Form As Form, ByVal _Name As String) As Control
        Return _Form.Controls.Find(_Name, True)(0)
    End Function

    ''' <summary>A handler or a private step of a screen, as its button runs it (also the FM screens').</summary>
    Friend Shared Sub Press(ByVal _Form As Form, ByVal _Handler As String)
        ' Event handlers take (sender, e) and get Nothing and EventArgs.Empty, while parameterless
        ' private steps get no arguments. DoEvents then runs any messages the handler queued, such
        ' as a form shown or closed, before the test goes on.
        Dim _Method As MethodInfo = _Form.GetType().GetMethod(_Handler, Flags)
        _Method.Invoke(_Form, If(_Method.GetParameters().Length = 0, Nothing, New Object() {Nothing, EventArgs.Empty}))
        Application.DoEvents()
    End Sub

    ''' <summary>A report screen's Print, which fills its table and opens the viewer; the viewer is closed again.</summary>
    Friend Shared Sub Print(ByVal _Form As Form)
        Press(_Form, "JS_ActionBar1_PrintClick")
        ' OpenForms is copied with ToList first, because closing a form removes it from the
        ' collection being enumerated.
        For Each _Viewer As Form In Application.OpenForms.OfType(Of Cyvotor.FR.FR_frmFRViewer)().ToList()
            _Viewer.Close()
        Next
    End Sub

    Friend Shared Function Open(Of T As {JS_Form, New})(ByVal _MenuID As String) As T
        ' MenuAllow is set before Show so the rights for the menu ID are in place when the form
        ' loads. DoEvents lets the load finish before the form is returned.
        Dim _Form As New T With {.MenuAllow = New JS_MenuAllow(_MenuID)}
        _Form.Show()
        Application.DoEvents()
        Return _Form
    End Function

    ''' <summary>
    ''' Each row becomes one string of its values joined by spaces. Decimals are written with
    ''' "0.##", so 600.00 reads "600" and 94.50 reads "94.5", which keeps the expected strings
    ''' short.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As String()
        Return Data.JS_fReturnDataTable(_SQL, False).AsEnumerable().Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) _
            If(TypeOf v Is Decimal, CDec(v).ToString("0.##"), v.ToString())))).ToArray()
    End Function

    ''' <summary>
    ''' Sets the two-period range that the depreciation screen and the report run over.
    ''' </summary>
    Private Shared Sub Periods(ByVal _Form As Form)
        CType(Ctl(_Form, "AP_Period1"), AP_Period).PeriodID1 = "2026/11"
        CType(Ctl(_Form, "AP_Period1"), AP_Period).PeriodID2 = "2026/12"
    End Sub

    <Fact>
    Public Sub OpeningCards_SavedByTheirScreenAreDepreciatedByPeriodAndReported()
        ' Seeds the accounts, and an asset with the accounts and 60-period life that the cards
        ' below copy.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblAccountList (AccountID, AccountName) VALUES ('2111', N'Nhà cửa'), " &
            "('2141', N'Hao mòn'), ('6424', N'Khấu hao'), ('411', N'Vốn'); INSERT INTO FA_tblAssetList (AssetID, AssetName, FAAcctID, " &
            "DepAcctID, ExpAcctID, FALife) VALUES ('NHA', N'Nhà xưởng', '2111', '2141', '6424', 60)"))
        ' Two vouchers of opening balances, each with a card: its cost, depreciation so far and periods.
        Using _Form As FA_frmFAMaster = Open(Of FA_frmFAMaster)("FB")
            ' Each card is {card number, cost, depreciation so far, life in periods, periods
            ' already depreciated}. TS1 has used 10 of its 60 periods and TS2 none.
            For Each _Card As Object() In {New Object() {"TS1", 600D, 100D, 60, 10}, New Object() {"TS2", 240D, 0D, 12, 0}}
                ' Each card gets its own voucher. Add starts it, the header is filled and
                ' DataAddRow adds a line. The line's fields are then written straight into the
                ' form's private detail table before Save.
                Press(_Form, "JS_ActionBar1_AddClick")
                Ctl(_Form, "cmbPeriodID").Text = "2026/11"
                CType(Ctl(_Form, "cldDocumentDate"), JS_Date).Value = #11/1/2026#
                Ctl(_Form, "txtMemoVN").Text = "Số dư " & _Card(0)
                Ctl(_Form, "cmbOffAcctID").Text = "411"
                Press(_Form, "DataAddRow")
                Dim _Line As DataRow = CType(GetType(FA_frmFAMaster).GetField("_dtD", Flags).GetValue(_Form), DataTable).Rows(0)
                _Line("AssetID") = "NHA" : _Line("CardNo") = _Card(0) : _Line("StatusID") = "01" : _Line("FAAcctID") = "2111"
                _Line("DepAcctID") = "2141" : _Line("ExpAcctID") = "6424"
                _Line("FAAmt") = _Card(1) : _Line("DepAmt") = _Card(2) : _Line("FALife") = _Card(3) : _Line("DepLife") = _Card(4)
                Press(_Form, "JS_ActionBar1_SaveClick")
            Next
        End Using
        Assert.Equal({"TS1 600 100 60 10", "TS2 240 0 12 0"}, Rows("SELECT CardNo, FAAmt, DepAmt, FALife, DepLife FROM FA_tblCardList ORDER BY CardNo"))
        ' The opening vouchers post cost against 411 and the depreciation so far from 411 to 2141.
        ' That gives 600 + 240 = 840 of cost, and 100 of depreciation from TS1 only.
        Assert.Equal({"2111 411 840 0", "411 2141 100 0"}, Rows("SELECT D.AccountID, D.OffsetID, SUM(D.Debit), SUM(D.Credit) FROM " &
            "GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID WHERE G.TransID = 'FB' AND D.Debit > 0 " &
            "GROUP BY D.AccountID, D.OffsetID ORDER BY D.AccountID"))

        ' Each period takes what is left over the periods left: TS1 (600 - 100) / 50, TS2 240 / 12.
        Using _Form As FA_frmDepreciation = Open(Of FA_frmDepreciation)("FZA")
            ' With the range set, Add on this screen runs the depreciation for each period in it.
            Periods(_Form)
            Press(_Form, "JS_ActionBar1_AddClick")
        End Using
        ' Both cards post to 6424 against 2141, so each period shows 30: TS1's 10 plus TS2's 20.
        Assert.Equal({"2026/11 6424 2141 30", "2026/12 6424 2141 30"}, Rows("SELECT G.PeriodID, D.AccountID, D.OffsetID, D.Debit FROM " &
            "GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID WHERE G.TransID = 'FZA' AND D.Debit > 0 ORDER BY G.PeriodID"))

        Using _Form As FA_rptDepreciation = Open(Of FA_rptDepreciation)("FAY11")
            Periods(_Form)
            Print(_Form)
        End Using
        ' Over the two periods TS1 goes from 100 to 100 + 2 x 10 = 120, leaving 600 - 120 = 480.
        ' TS2 goes from 0 to 40, leaving 200. The report's table name is built from JS_OutputName.
        Assert.Equal({"TS1 600 100 20 120 480", "TS2 240 0 40 40 200"}, Rows("SELECT CardNo, FAAmt, DepAmt1, DepAmt, DepAmt2, RemainAmt FROM [z" &
            Common.JS_OutputName & "_FA_tmpDepreciation] ORDER BY CardNo"))
    End Sub

    ''' <summary>
    ''' A liquidation (FQ) of one of two cards, picked by its '9.Chọn TSCĐ', is refused while its invoice has no number and
    ''' saved once it has; the period's depreciation (FZA), run before it and again after it, keeps the liquidated card's share.
    ''' </summary>
    <Fact>
    Public Sub Liquidation_OfAPickedCardKeepsItsShareWhenThePeriodIsDepreciatedAgain()
        ' Seeds a VAT-flagged account, a 10% output VAT code and customer KH with debt account
        ' 131. It also adds the FQ profile on 811 and 711, and two 12-period cards of asset MAY
        ' costing 1200 and 2400.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblAccountList (AccountID, AccountName, IsDebt, IsVAT) VALUES ('131', N'Phải thu', 1, 0), " &
            "('3331', N'Thuế GTGT', 0, 1), ('811', N'Chi phí khác', 0, 0), ('711', N'Thu nhập khác', 0, 0); " &
            "INSERT INTO CF_tblVATList (VATID, VATName, VATPer, IsOutput) VALUES " &
            "('R10', N'10%', 10, 1); INSERT INTO CF_tblObjectList (ObjectID, ObjectName, IsCustomer, DebtRecAcctID) VALUES ('KH', N'Khách', 1, '131'); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, OrglID, AcctID1, AcctID2) VALUES ('TL', N'Thanh lý', 'FQ', 'VND', '811', '711'); " &
            "INSERT INTO FA_tblAssetList (AssetID, AssetName, VATID, FAAcctID, DepAcctID, ExpAcctID, FALife) VALUES ('MAY', N'Máy', 'R10', '2112', '2141', " &
            "'6424', 12); INSERT INTO FA_tblCardList (CardID, CardNo, AssetID, BranchID, StatusID, FAAcctID, DepAcctID, ExpAcctID, FAAmt, FALife, UsedDate) " &
            "VALUES ('L1', 'TL1', 'MAY', 'CN01', '01', '2112', '2141', '6424', 1200, 12, '2026-10-01'), ('L2', 'TL2', 'MAY', 'CN01', '01', '2112', " &
            "'2141', '6424', 2400, 12, '2026-10-01')"))
        ' As a list screen's save does, the lists the screens keep in memory are read again.
        DataLoad.WelvotroCache("")
        ' Depreciates the one period both cards fall into. It runs before the liquidation, again
        ' after it, and a last time once the cards are deleted.
        Dim _Depreciate = Sub() Assert.True(Data.JS_fExecuteNonQuery("FA_spDepreciation_Calc", {"@PeriodID1", "@PeriodID2", "@CreatorID"},
                                                                      {"2026/10", "2026/10", "ADMIN"}, True))
        _Depreciate()
        Using _Form As FA_frmLiquidation = Open(Of FA_frmLiquidation)("FQ")
            Press(_Form, "JS_ActionBar1_AddClick")
            CType(Ctl(_Form, "cldDocumentDate"), JS_Date).Value = #10/20/2026#
            For Each _Combo As String In {"cmbObjectID", "cmbInvObjectID"}
                Ctl(_Form, _Combo).Text = "KH"
            Next
            Ctl(_Form, "cmbDebtAcctID").Text = "131" : Ctl(_Form, "cmbVATAcctID").Text = "3331" : Ctl(_Form, "txtMemoVN").Text = "Thanh lý TL1"
            ' btnID_Click is pressed as the user would press it; the test then builds the picking
            ' screen itself with the same branch and rights.
            Press(_Form, "btnID_Click")
            Using _Pick As New FA_frmLiquidationFAB With {.BranchID = "CN01", .MenuAllow = _Form.MenuAllow}
                _Pick.Show()
                Application.DoEvents()
                ' TL1 is ticked in the picker's private table and Add confirms the pick. LoadFAB
                ' then brings the picked card into the liquidation by the picker's RowID.
                CType(GetType(FA_frmLiquidationFAB).GetField("_dt", Flags).GetValue(_Pick), DataTable).Select("CardNo = 'TL1'")(0)("Selected") = True
                Press(_Pick, "JS_ActionBar1_AddClick")
                GetType(FA_frmLiquidation).GetMethod("LoadFAB", Flags).Invoke(_Form, {_Pick.RowID})
            End Using
            Dim _Line As DataRow = CType(GetType(FA_frmLiquidation).GetField("_dtD", Flags).GetValue(_Form), DataTable).Rows(0)
            ' The sale price of 500 is set on the line's unit price and before-VAT amounts.
            _Line("InvUnit") = 500D : _Line("OrglAmtBefVAT") = 500D : _Line("BaseAmtBefVAT") = 500D
            ' Saved without an invoice number, the voucher is refused and Status stays 2. Once the
            ' series, number and tax code are filled in, the save goes through and Status becomes
            ' 1.
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(2), _Form.Status)
            Ctl(_Form, "txtInvSeri").Text = "AA/26E" : CType(Ctl(_Form, "nudInvValue"), JS_NumericUpDown).Value = 1 : Ctl(_Form, "txtTaxCode").Text = "0101"
            Press(_Form, "JS_ActionBar1_SaveClick")
            Assert.Equal(CByte(1), _Form.Status)
        End Using
        ' The liquidated card takes status 09 and keeps its period's 1200 / 12 = 100. TL2 stays at
        ' 01 with 2400 / 12 = 200.
        Assert.Equal({"TL1 09 100", "TL2 01 200"}, Rows("SELECT CardNo, StatusID, DepAmt FROM FA_tblCardList WHERE CardID LIKE 'L_' ORDER BY CardNo"))
        ' Depreciating the period again changes neither card.
        _Depreciate()
        Assert.Equal({"TL1 09 100", "TL2 01 200"}, Rows("SELECT CardNo, StatusID, DepAmt FROM FA_tblCardList WHERE CardID LIKE 'L_' ORDER BY CardNo"))
        ' The liquidation line records the card's cost, its depreciation at that time and the sale
        ' amount.
        Assert.Equal({"1200 100 500"}, Rows("SELECT FAAmt, DepAmt, BaseAmtBefVAT FROM FA_tblLiquidationDetail WHERE CardID = 'L1'"))
        ' The cards and their period leave the other tests' depreciation.
        Assert.True(Data.JS_fExecuteNonQuery("DELETE FROM FA_tblCardList WHERE CardID LIKE 'L_'"))
        _Depreciate()
    End Sub

    <Fact>
    Public Sub Posting_PutsEachTaxOnItsAccountAndReversesAReturn()
        ' A purchase with import tax and a return, as their screens save them, posted as the ledger's re-post runs them.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO FA_tblNewAsset (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID, " &
            "DebtAcctID, VATAcctID, VATImpAcctID, TAXImpAcctID, IsImport, IsPT) VALUES ('N1', 'FN1', '2026-10-05', 'FN', 'CN01', 'NCC', " &
            "'331', '1331', '33312', '3333', 1, 0), ('U1', 'FU1', '2026-10-06', 'FU', 'CN01', 'NCC', '331', '1331', '33312', '3333', 0, 1); " &
            "INSERT INTO FA_tblNewAssetDetail (RowID, MRowID, CardID, FAAcctID, BaseAmtBefDisc, BaseAmtDisc, ImpTaxBaseAmt, BaseAmtBefVAT, " &
            "BaseAmtVAT) VALUES ('N1.1', 'N1', 'C1', '2112', 1000, 100, 45, 945, 94.5), ('U1.1', 'U1', 'C1', '2112', 1000, 100, 0, 900, 90)"))
        ' MRowID "%" together with the month's date range posts both documents.
        Assert.True(Data.JS_fExecuteNonQuery("FA_spNewAsset_Post", {"@MRowID", "@Date1", "@Date2"}, {"%", #10/1/2026#, #10/31/2026#}, True))
        ' The purchase debits the asset 1000 - 100 = 900 against 331, the import tax 45 against
        ' 3333, and VAT 94.5 against 33312. The return (IsPT) turns the entries round, crediting
        ' 2112 with 900 and 1331 with 90 against 331.
        Assert.Equal({"FN1 2112 331 900", "FN1 2112 3333 45", "FN1 1331 33312 94.5", "FU1 331 2112 900", "FU1 331 1331 90"},
            Rows("SELECT G.DocumentID, D.AccountID, D.OffsetID, D.Debit FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G " &
            "ON G.MRowID = D.MRowID WHERE G.MRowID IN ('N1', 'U1') AND D.Debit > 0 ORDER BY G.DocumentID, D.iRow"))
    End Sub

    <Fact>
    Public Sub AdjustmentAndTransfer_ChangeTheCardAndTheirDeleteTakesItBack()
        ' Card C9 has cost 1000, depreciation 100, a life of 10 periods with 1 used, and
        ' department A.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO FA_tblCardList (CardID, CardNo, BranchID, DepartmentID, StatusID, FAAcctID, DepAcctID, " &
            "FAAmt, DepAmt, FALife, DepLife) VALUES ('C9', 'TS9', 'CN01', 'A', '01', '2112', '2141', 1000, 100, 10, 1)"))
        ' Saves a voucher from the lines staged under a session. TransID is the first two letters
        ' of MRowID, so FA1 saves as FA and FT1 as FT.
        Dim _Save = Sub(_Proc As String, _MRowID As String, _Session As String) Assert.True(Data.JS_fExecuteNonQuery(_Proc, {"@MRowID",
            "@DocumentID", "@DocumentDate", "@MemoVN", "@MemoEG", "@ProfileID", "@BranchID", "@TransID", "@iData", "@iApp", "@AutomaticText",
            "@CreatorID", "@iSave", "@SessionID"}, {_MRowID, _MRowID, #12/10/2026#, "", "", "", "CN01", _MRowID.Substring(0, 2), 1, 1, "", "ADMIN", 2, _Session}, True))
        ' The lines as the screens stage them: more cost and less depreciation over two more periods, and a move to department B.
        Assert.True(Data.JS_fExecuteNonQuery("FA_spAdjustmentDetailTmp_Save", {"@SRowID", "@CardID", "@FAAmt", "@DepAmt", "@FALife", "@DepLife",
            "@OffFAAcctID", "@OffDepAcctID", "@Remarks", "@iRow", "@SessionID"}, {"J1", "C9", 200D, -50D, 2, 0, "411", "6424", "", 1, "S1"}, True))
        ' The adjustment picks up the line staged under S1, and the transfer below picks up the
        ' one staged under S2.
        _Save("FA_spAdjustment_Save", "FA1", "S1")
        Assert.True(Data.JS_fExecuteNonQuery("FA_spAssetTransferDetailTmp_Save", {"@CardID", "@DepartmentID1", "@DepartmentID2", "@UserID1",
            "@UserID2", "@Remarks", "@iRow", "@SessionID"}, {"C9", "A", "B", "", "", "", 1, "S2"}, True))
        _Save("FA_spAssetTransfer_Save", "FT1", "S2")
        ' The card now has 1000 + 200 = 1200 cost, 100 - 50 = 50 depreciation, 10 + 2 = 12
        ' periods, and department B from the transfer.
        Assert.Equal({"1200 50 12 B"}, Rows("SELECT FAAmt, DepAmt, FALife, DepartmentID FROM FA_tblCardList WHERE CardID = 'C9'"))
        ' The extra cost posts 2112 against 411, and the lowered depreciation posts 2141 against
        ' 6424, reversing 50 of the charge.
        Assert.Equal({"2112 411 200", "2141 6424 50"}, Rows("SELECT AccountID, OffsetID, Debit FROM GJ_tblJournalEntryDetail WHERE MRowID = 'FA1' " &
            "AND Debit > 0 ORDER BY iRow"))

        ' Deleting both vouchers puts the card back as it was and removes the adjustment's journal
        ' entry.
        Assert.True(Data.JS_fExecuteNonQuery("FA_spAdjustment_Del", {"@MRowID"}, {"FA1"}, True))
        Assert.True(Data.JS_fExecuteNonQuery("FA_spAssetTransfer_Del", {"@MRowID"}, {"FT1"}, True))
        Assert.Equal({"1000 100 10 A 0"}, Rows("SELECT FAAmt, DepAmt, FALife, DepartmentID, (SELECT COUNT(*) FROM GJ_tblJournalEntry " &
            "WHERE MRowID = 'FA1') FROM FA_tblCardList WHERE CardID = 'C9'"))
        ' The card leaves the other tests' depreciation.
        Assert.True(Data.JS_fExecuteNonQuery("DELETE FROM FA_tblCardList WHERE CardID = 'C9'"))
    End Sub

    <Fact>
    Public Sub ReturnAsset_LineAmountsFollowQuantityDiscountAndTaxes()
        ' The screen is built but never shown. Its grid is bound to a hand-made table, so AmtCalc
        ' runs on one line without any database rows.
        Using _Form As New FA_frmReturnAsset
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim _Type As Type = GetType(FA_frmReturnAsset)
            Dim _Lines As New DataTable
            For Each _Col As String In {"InvQty", "InvUnit", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc",
                    "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt",
                    "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT"}
                ' Every amount column defaults to 0, so fields left unset read as 0 and not
                ' DBNull.
                _Lines.Columns.Add(_Col, GetType(Decimal)).DefaultValue = 0D
            Next
            _Lines.Columns.Add("VATID", GetType(String)).DefaultValue = ""
            Dim _Row As DataRow = _Lines.Rows.Add()
            _Row("InvQty") = 4D : _Row("InvUnit") = 250D : _Row("DiscPercent") = 10D : _Row("ImpTaxPercent") = 5D
            Dim _Grid As JS_GridX = _Type.GetProperty("dgvDetail", _Flags).GetValue(_Form, Nothing)
            ' A grid on a form that is not shown has no BindingContext, and without one the data
            ' source gives it no rows; the new one makes row 0 appear.
            _Grid.BindingContext = New BindingContext
            _Grid.DataSource = _Lines
            ' A rate of 1 makes each base amount equal its original-currency amount.
            CType(_Type.GetProperty("nudOrglRate", _Flags).GetValue(_Form, Nothing), JS_NumericUpDown).Value = 1
            Dim _AmtCalc As MethodInfo = _Type.GetMethod("AmtCalc", _Flags)

            ' Recalculating from InvQty gives 4 x 250 = 1000 before discount, and 10% of that is
            ' 100.
            _AmtCalc.Invoke(_Form, New Object() {"InvQty", 0})
            Assert.Equal(1000D, _Grid.Item("OrglAmtBefDisc", 0).Value)
            Assert.Equal(100D, _Grid.Item("BaseAmtDisc", 0).Value)
            ' Import tax is charged on the amount after discount: (1000 - 100) x 5%.
            Assert.Equal(45D, _Grid.Item("ImpTaxBaseAmt", 0).Value)
            ' VAT is taken on that amount plus the import tax; the line has no VAT code.
            Assert.Equal(945D, _Grid.Item("BaseAmtBefVAT", 0).Value)
            ' With no VAT code, the amount after VAT equals the 945 before it.
            Assert.Equal(945D, _Grid.Item("OrglAmtAftVAT", 0).Value)

            ' An amount typed on the line gives the unit price back; with no quantity the price is 0.
            _Grid.Item("OrglAmtBefDisc", 0).Value = 900D
            ' The typed amount gives 900 / 4 = 225, and the discount follows the new amount: 10%
            ' of 900 = 90.
            _AmtCalc.Invoke(_Form, New Object() {"OrglAmtBefDisc", 0})
            Assert.Equal(225D, _Grid.Item("InvUnit", 0).Value)
            Assert.Equal(90D, _Grid.Item("OrglAmtDisc", 0).Value)
            ' With quantity 0 the price comes out as 0 rather than a division by zero.
            _Grid.Item("InvQty", 0).Value = 0D
            _AmtCalc.Invoke(_Form, New Object() {"OrglAmtBefDisc", 0})
            Assert.Equal(0D, _Grid.Item("InvUnit", 0).Value)
        End Using
    End Sub

    ' FA_frmNewAsset's line calculation: the excise percent of a fully discounted line, and import tax in base decimals.
    Private Shared Function NewAssetLine(ByVal _Form As FA_frmNewAsset, ByVal _Qty As Decimal, ByVal _Unit As Decimal, ByVal _Disc As Decimal) As JS_GridX
        ' Builds the one-line table and binding the same way as the return test. It then runs
        ' AmtCalc from InvQty, so the line's amounts are worked out before the test changes a
        ' field.
        Dim _Lines As New DataTable
        For Each _Col As String In {"InvQty", "InvUnit", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent", "OrglAmtDisc", "BaseAmtDisc",
                "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt", "ImpTaxBaseAmt",
                "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT"}
            _Lines.Columns.Add(_Col, GetType(Decimal)).DefaultValue = 0D
        Next
        _Lines.Columns.Add("VATID", GetType(String)).DefaultValue = ""
        Dim _Row As DataRow = _Lines.Rows.Add()
        _Row("InvQty") = _Qty : _Row("InvUnit") = _Unit : _Row("DiscPercent") = _Disc
        Dim _Grid As JS_GridX = GetType(FA_frmNewAsset).GetProperty("dgvDetail", Flags).GetValue(_Form, Nothing)
        _Grid.BindingContext = New BindingContext
        _Grid.DataSource = _Lines
        CType(GetType(FA_frmNewAsset).GetProperty("nudOrglRate", Flags).GetValue(_Form, Nothing), JS_NumericUpDown).Value = 1
        GetType(FA_frmNewAsset).GetMethod("AmtCalc", Flags).Invoke(_Form, New Object() {"InvQty", 0})
        Return _Grid
    End Function

    <Fact>
    Public Sub NewAsset_ExciseTypedOnAFullyDiscountedLineLeavesThePercentAtZero()
        Using _Form As New FA_frmNewAsset
            ' One unit at 1000 with a 100% discount makes the whole 1000 a discount.
            Dim _Grid As JS_GridX = NewAssetLine(_Form, 1D, 1000D, 100D)
            Assert.Equal(1000D, _Grid.Item("OrglAmtDisc", 0).Value)
            ' Nothing is left after the discount, so no percent can be worked out; the typed excise still carries on.
            _Grid.Item("ExciseOrglAmt", 0).Value = 50D
            ' ExciseCalc recalculates from the typed excise amount.
            GetType(FA_frmNewAsset).GetMethod("ExciseCalc", Flags).Invoke(_Form, New Object() {"ExciseOrglAmt", 0})
            Assert.Equal(0D, _Grid.Item("ExcisePercent", 0).Value)
            Assert.Equal(50D, _Grid.Item("ExciseBaseAmt", 0).Value)
            ' 0 left after discount plus 50 of excise gives 50 before VAT.
            Assert.Equal(50D, _Grid.Item("BaseAmtBefVAT", 0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub NewAsset_ImportTaxIsRoundedToTheBaseCurrencyDecimals()
        Using _Form As New FA_frmNewAsset
            ' 4 x 249 = 996; import tax 5% = 49.8, which the base currency (no decimals) holds as 50.
            Dim _Grid As JS_GridX = NewAssetLine(_Form, 4D, 249D, 0D)
            _Grid.Item("ImpTaxPercent", 0).Value = 5D
            GetType(FA_frmNewAsset).GetMethod("ImpTaxCalc", Flags).Invoke(_Form, New Object() {"ImpTaxPercent", 0})
            Assert.Equal(50D, _Grid.Item("ImpTaxBaseAmt", 0).Value)
            ' The amount before VAT is 996 plus the rounded 50.
            Assert.Equal(1046D, _Grid.Item("BaseAmtBefVAT", 0).Value)
        End Using
    End Sub
End Class
