Imports System.Reflection
Imports Cyvotor.PI
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The line rules of 015_CyvotorPI's entry screens, run on the screens' own grids without opening them: a purchase
''' line's amounts go from quantity and cost through discount, excise, import tax and VAT, and a discount typed as an
''' amount gives its percentage back; the lines of the other purchasing documents multiply quantity by cost and take
''' their VAT on the base amount. Then the jobs, through the screens' own code: a purchase saved from its screen imports its
''' stock and owes the vendor; an order takes the open lines of a request and a purchase those of the order, which marks
''' what is done; a line taken off an order with the grid bar is not saved, and the next line keeps its quantity; the
''' purchases sum report nets a purchase and a return; the stock cost run averages a purchase and a typed receipt and
''' leaves the purchase's journal entry as it is.
''' </summary>
Public Class PITests
    Implements IClassFixture(Of SqlServerFixture), IDisposable
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
        ' The purchasing setup row the screens read when they are created, and a 10% input VAT code.
        Data.JS_fExecuteNonQuery("IF OBJECT_ID('PI_tblSetup') IS NULL CREATE TABLE PI_tblSetup (IsActive bit NOT NULL, IsPRAutoClose bit NOT NULL, " &
                                 "IsPOAutoClose bit NOT NULL, IsPOClosedBySO bit NOT NULL, iDenyOverDay int NOT NULL, iDenyEarlyDay int NOT NULL, " &
                                 "IsDenyPIOverPO bit NOT NULL, IsColorPO bit NOT NULL, IsColorPR bit NOT NULL, IsBuyPrice bit NOT NULL)")
        Data.JS_fExecuteNonQuery("DELETE FROM CF_tblVATList WHERE (VATID='PIT10')")
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblVATList (VATID, VATName, VATPer) VALUES ('PIT10', N'VAT 10', 10)")
        Common.JS_IsAdmin = True : Common.JS_IsDesignMode = False
        ' A vendor, a store, stock and payable accounts, the items bought and one profile a kind of document.
        For Each _Row As String() In {
            New String() {"CF_tblForgList", "ForgID", "(ForgID, ForgName, ToDayRate, IsMultiply) VALUES ('VND', N'Đồng', 1, 1)"},
            New String() {"CF_tblStoreList", "StoreID", "(StoreID, StoreName, BranchID) VALUES ('PIK', N'Kho', 'CN01')"},
            New String() {"CF_tblAccountList", "AccountID", "(AccountID, AccountName, IsInv) VALUES ('152', N'Vật tư', 1)"},
            New String() {"CF_tblAccountList", "AccountID", "(AccountID, AccountName, IsDebt) VALUES ('331', N'Phải trả', 1)"},
            New String() {"CF_tblAccountList", "AccountID", "(AccountID, AccountName, IsVAT) VALUES ('1331', N'VAT', 1)"},
            New String() {"CF_tblAccountList", "AccountID", "(AccountID, AccountName, IsCash) VALUES ('1111', N'Tiền mặt', 1)"},
            New String() {"CF_tblObjectList", "ObjectID", "(ObjectID, ObjectName, IsVendor, DebtPayAcctID) VALUES ('PIV', N'Nhà cung cấp', 1, '331')"},
            New String() {"CF_tblItemList", "ItemID", "(ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID, InVATID) VALUES ('PIA', N'Vật tư A', 'CAI', 'CAI', 'PIK', '152', 'PIT10')"},
            New String() {"CF_tblItemList", "ItemID", "(ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID, InVATID) VALUES ('PIB', N'Vật tư B', 'CAI', 'CAI', 'PIK', '152', 'PIT10')"},
            New String() {"CF_tblItemList", "ItemID", "(ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID, InVATID) VALUES ('PIC', N'Vật tư C', 'CAI', 'CAI', 'PIK', '152', 'PIT10')"}}
            Data.JS_fExecuteNonQuery("DELETE FROM " & _Row(0) & " WHERE " & _Row(1) & "=" & Split(Split(_Row(2), "(")(2), ",")(0))
            Data.JS_fExecuteNonQuery("INSERT INTO " & _Row(0) & " " & _Row(2))
        Next
        For Each _Trans As String In {"PO", "PI", "PT"}
            Data.JS_fExecuteNonQuery("DELETE FROM AP_tblProfileList WHERE TransID='" & _Trans & "'")
            Data.JS_fExecuteNonQuery("INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, StoreID1, StoreID2, ObjectID) " &
                                     "VALUES ('" & _Trans & "01', N'" & _Trans & "', '" & _Trans & "', '', '', '')")
        Next
        ' As a list screen's save does, the lists the screens keep in memory are read again.
        DataLoad.WelvotroCache("")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Common.JS_IsDesignMode = True
    End Sub

    Private Shared Function Run(ByVal _Type As Type, ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        Return _Type.GetMethod(_Name, _Flags).Invoke(_Obj, _Args)
    End Function

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function

    ''' <summary>Adds a document with Fill, saves it and gives its MRowID.</summary>
    Private Shared Function Entry(ByVal _Form As JS_Form, ByVal _Pick As String, ByVal _Session As String, ParamArray _Lines()() As Object) As String
        Run(Fill(_Form, _Pick, _Session, _Lines), _Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
        Return CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text
    End Function

    ''' <summary>
    ''' Adds a document on an order, purchase or return screen for vendor PIV: its lines taken by _Pick (LoadPR, LoadPO)
    ''' from the documents listed under _Session, then the (item, quantity, cost) lines given, each priced by the screen's
    ''' own rule; gives the screen's type that holds them.
    ''' </summary>
    Private Shared Function Fill(ByVal _Form As JS_Form, ByVal _Pick As String, ByVal _Session As String, ParamArray _Lines()() As Object) As Type
        Dim _Type As Type = _Form.GetType()
        While _Type.GetMethod("Me_Load", _Flags Or BindingFlags.DeclaredOnly) Is Nothing
            _Type = _Type.BaseType
        End While
        Dim _Handle As IntPtr = _Form.Handle
        Run(_Type, _Form, "Me_Load", _Form, EventArgs.Empty)
        Run(_Type, _Form, "JS_ActionBar1_AddClick", _Form, EventArgs.Empty)
        CType(Member(_Form, "cmbVenObjectID"), JS_ComboEx).Text = "PIV"
        CType(Member(_Form, "cmbInvObjectID"), JS_ComboEx).Text = "PIV"
        CType(Member(_Form, "cmbOrglID"), JS_ComboEx).Text = "VND"
        CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
        CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text = _Form.TransID
        ' The debt and VAT accounts a purchase posts to, as its vendor and profile give them on screen.
        For Each _Acct As String() In {New String() {"cmbDebtAcctID", "331"}, New String() {"cmbVATAcctID", "1331"}}
            If _Type.GetProperty(_Acct(0), _Flags) IsNot Nothing Then CType(Member(_Form, _Acct(0)), JS_ComboEx).Text = _Acct(1)
        Next
        If _Pick <> "" Then Run(_Type, _Form, _Pick, _Session)
        Dim _dt As DataTable = CType(_Type.GetField("_dtD", _Flags).GetValue(_Form), DataTable)
        For Each _Line As Object() In _Lines
            Subs.JS_sDataAddRow(_dt)
            Dim _Row As DataRow = _dt.Rows(_dt.Rows.Count - 1)
            For Each _Col As String In {"SOMRowID", "PBMRowID", "POMRowID", "PODRowID", "PIMReturnID", "PIDReturnID", "PRMRowID", "PRDRowID"}
                If _dt.Columns.Contains(_Col) Then _Row(_Col) = ""
            Next
            ' Colour ZZZ (none), as the item picker (AL_frmItemSelected) and an order's lines give it.
            If _dt.Columns.Contains("ColorID") Then _Row("ColorID") = "ZZZ"
            _Row("ItemID") = _Line(0) : _Row("StoreID") = "PIK" : _Row("Factor") = 1D : _Row("VATID") = "PIT10"
            If _dt.Columns.Contains("InvAcctID") Then _Row("InvAcctID") = "152"
            _Row("InvQty") = _Line(1) : _Row("InvCost") = _Line(2)
            Run(_Type, _Form, "QtyCalc", "InvQty", _dt.Rows.Count - 1)
            Run(_Type, _Form, "AmtCalc", "InvCost", _dt.Rows.Count - 1)
        Next
        Return _Type
    End Function

    ''' <summary>A one-row table whose columns are typed Decimal, except the named text columns.</summary>
    Private Shared Function Line(ByVal _Text As String(), ByVal _Cols As String(), ByVal _Values As Object()) As DataTable
        Dim _dt As New DataTable
        For Each c As String In _Cols
            _dt.Columns.Add(c, If(Array.IndexOf(_Text, c) >= 0, GetType(String), GetType(Decimal)))
        Next
        _dt.Rows.Add(_Values)
        Return _dt
    End Function

    <Fact>
    Public Sub PurchasingItem_AmountsGoFromCostThroughDiscountExciseImportTaxAndVAT()
        Using _Form As New PI_frmPurchasingItem
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
            Dim _Cols As String() = {"POID", "VATID", "InvQty", "InvCost", "VolQty", "VolCost", "OrglAmtBefDisc", "BaseAmtBefDisc", "DiscPercent",
                                     "OrglAmtDisc", "BaseAmtDisc", "ExcisePercent", "ExciseOrglAmt", "ExciseBaseAmt", "ImpTaxPercent", "ImpTaxOrglAmt",
                                     "ImpTaxBaseAmt", "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT"}
            Dim _dt As DataTable = Line({"POID", "VATID"}, _Cols,
                New Object() {"", "PIT10", 5D, 200D, 10D, 0D, 0D, 0D, 20D, 0D, 0D, 25D, 0D, 0D, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(GetType(PI_frmPurchasingItem), _Form, "AmtCalc", "InvCost", 0)
            ' 5 x 200 = 1000; 20% discount = 200; excise 25% of 800 = 200; import tax 10% of 1000 = 100; VAT 10% of 1100.
            With _dt.Rows(0)
                Assert.Equal(1000D, CDec(.Item("OrglAmtBefDisc")))
                Assert.Equal(100D, CDec(.Item("VolCost")))
                Assert.Equal(200D, CDec(.Item("BaseAmtDisc")))
                Assert.Equal(200D, CDec(.Item("ExciseBaseAmt")))
                Assert.Equal(100D, CDec(.Item("ImpTaxBaseAmt")))
                Assert.Equal(1100D, CDec(.Item("BaseAmtBefVAT")))
                Assert.Equal(110D, CDec(.Item("BaseAmtVAT")))
                Assert.Equal(1210D, CDec(.Item("OrglAmtAftVAT")))
            End With
            ' A discount typed as an amount gives back its percentage and carries on down the chain.
            _dt.Rows(0)("OrglAmtDisc") = 400D
            Run(GetType(PI_frmPurchasingItem), _Form, "DiscCalc", "OrglAmtDisc", 0)
            Assert.Equal(40D, CDec(_dt.Rows(0)("DiscPercent")))
            Assert.Equal(150D, CDec(_dt.Rows(0)("ExciseBaseAmt")))
        End Using
    End Sub

    ''' <summary>
    ''' A purchase line's VAT typed in the document's currency (OrglAmtVAT) stays as typed and the base VAT and totals follow it;
    ''' it was put back at once from the unchanged base VAT.
    ''' </summary>
    <Fact>
    Public Sub PurchasingItem_VATTypedInTheDocumentCurrencyStaysAndTheBaseVATFollowsIt()
        Using _Form As New PI_frmPurchasingItem
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
            Dim _dt As DataTable = Line({"VATID"}, {"VATID", "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT"},
                New Object() {"PIT10", 1000D, 1000D, 120D, 100D, 1100D, 1100D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(GetType(PI_frmPurchasingItem), _Form, "VATCalc", "OrglAmtVAT", 0)
            With _dt.Rows(0)
                Assert.Equal({120D, 120D, 1120D, 1120D}, {CDec(.Item("OrglAmtVAT")), CDec(.Item("BaseAmtVAT")), CDec(.Item("OrglAmtAftVAT")), CDec(.Item("BaseAmtAftVAT"))})
            End With
        End Using
    End Sub

    <Fact>
    Public Sub EntryLines_AmountIsQuantityTimesCostWithVATOnTheBaseAmount()
        Using _Form As New PI_frmPurchasingQuotation
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
            Dim _dt As DataTable = Line({"VATID"}, {"VATID", "InvQty", "InvCost", "OrglAmtBefDisc", "BaseAmtBefDisc", "BaseAmtVAT"},
                                        New Object() {"PIT10", 3D, 150D, 0D, 0D, 0D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(GetType(PI_frmEntry), _Form, "AmtCalc", "InvQty", 0)
            Assert.Equal(450D, CDec(_dt.Rows(0)("OrglAmtBefDisc")))
            Assert.Equal(450D, CDec(_dt.Rows(0)("BaseAmtBefDisc")))
            Assert.Equal(45D, CDec(_dt.Rows(0)("BaseAmtVAT")))
            ' A column outside the amount rule changes nothing.
            _dt.Rows(0)("InvQty") = 4D
            Run(GetType(PI_frmEntry), _Form, "AmtCalc", "Remarks", 0)
            Assert.Equal(450D, CDec(_dt.Rows(0)("OrglAmtBefDisc")))
        End Using
    End Sub

    <Fact>
    Public Sub PurchasingItem_SavedFromItsScreenImportsItsStockAndOwesTheVendor()
        Dim _MRowID As String
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            _MRowID = Entry(_Form, "", "", New Object() {"PIA", 4D, 250D})
        End Using
        Dim _Lines As DataTable = Data.JS_fReturnDataTable("PI_spPurchasingItemDetail_Load", {"@MRowID"}, {_MRowID}, True)
        Assert.Equal(1000D, CDec(_Lines.Rows(0)("BaseAmtBefVAT")))
        Assert.Equal(100D, CDec(_Lines.Rows(0)("BaseAmtVAT")))
        Dim _Stock As DataRow = Data.JS_fReturnDataTable("SELECT G.TransID, D.ColorID, D.InvQty, D.CostAmt FROM IV_tblIEInventory G JOIN IV_tblIEInventoryDetail D " &
                                                         "ON D.MRowID = G.MRowID WHERE G.MRowID=@ID", {"@ID"}, {_MRowID}, False).Rows(0)
        Assert.Equal("II", _Stock("TransID"))
        ' In stock without a colour, as the stock screens keep it, so their stock check and cost run count it.
        Assert.Equal("", _Stock("ColorID"))
        Assert.Equal(4D, CDec(_Stock("InvQty")))
        Assert.Equal(1000D, CDec(_Stock("CostAmt")))
        Assert.Equal(1100D, CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='" & _MRowID & "' AND ObjectID='PIV'", False)))
        ' Its journal entry debits stock and VAT against the vendor's debt, the purchase itself.
        Dim _Entry As DataTable = Data.JS_fReturnDataTable("SELECT AccountID, Debit, Credit, DebtID FROM GJ_tblJournalEntryDetail WHERE MRowID=@ID",
                                                           {"@ID"}, {_MRowID}, False)
        Assert.Equal(1000D, CDec(_Entry.Compute("SUM(Debit)", "AccountID='152'")))
        Assert.Equal(100D, CDec(_Entry.Compute("SUM(Debit)", "AccountID='1331'")))
        Assert.Equal(1100D, CDec(_Entry.Compute("SUM(Credit)", "AccountID='331' AND DebtID='" & _MRowID & "'")))
        ' Paid in part from its screen (btnCB), through a cash payment: the debt keeps what is left, and so after the ledger's posting.
        Assert.True(Data.JS_fExecuteNonQuery("PI_spPurchasingItemCB_Save", {"@MRowID", "@TransID", "@DocumentDate", "@CashAcctID", "@MemoVN", "@Amount",
                                                                            "@iData", "@CreatorID"}, {_MRowID, "PI", Today, "1111", "Trả", 400D, 1, "ADMIN"}, True))
        Assert.Equal(700D, CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='" & _MRowID & "'", False)))
        Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Post", {"@MRowID", "@Date1", "@Date2", "@iPost"}, {"%", Today, Today, 0}, True)
        Assert.Equal(700D, CDec(Data.JS_fReturn1Value("SELECT BaseBal FROM DM_tblDebtList WHERE DebtID='" & _MRowID & "'", False)))
        ' The ledger's re-post (GJ_frmRePost) of the day's purchases makes the stock document anew.
        Data.JS_fExecuteNonQuery("DELETE FROM IV_tblIEInventoryDetail WHERE MRowID='" & _MRowID & "'")
        Assert.True(Data.JS_fExecuteNonQuery("PI_spPurchasingItem_Post", {"@MRowID", "@Date1", "@Date2"}, {"%", Today, Today}, True))
        Assert.Equal(1000D, CDec(Data.JS_fReturn1Value("SELECT CostAmt FROM IV_tblIEInventoryDetail WHERE MRowID='" & _MRowID & "'", False)))
        ' Deleted, it takes its stock and its payable with it.
        Assert.True(Data.JS_fExecuteNonQuery("PI_spPurchasingItem_Del", {"@MRowID"}, {_MRowID}, True))
        Assert.Equal(0, CInt(Data.JS_fReturn1Value("SELECT COUNT(*) FROM IV_tblIEInventory WHERE MRowID='" & _MRowID & "'", False)))
        Assert.Equal(0, CInt(Data.JS_fReturn1Value("SELECT COUNT(*) FROM DM_tblDebtList WHERE DebtID='" & _MRowID & "'", False)))
        Assert.Equal(0, CInt(Data.JS_fReturn1Value("SELECT COUNT(*) FROM GJ_tblJournalEntryDetail WHERE MRowID='" & _MRowID & "'", False)))
    End Sub

    <Fact>
    Public Sub PurchasingItem_SavedByTheBarKeepsWhatWasSavedThroughAnAddUndone()
        Dim _DocumentID As String
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            _DocumentID = Data.JS_fReturn1Value("SELECT DocumentID FROM PI_tblPurchasingItem WHERE MRowID='" &
                                                Entry(_Form, "", "", New Object() {"PIA", 1D, 100D}) & "'", False)
        End Using
        Dim _Allow As New JS_MenuAllow("PI")
        Assert.True(_Allow.Allow())
        ' Sửa checks the period lock the program reads at sign-in.
        Common.AP_DateLocked = New JS_DateLocked
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = _Allow}
            _Form.Show()
            Application.DoEvents()
            CType(Member(_Form, "dgvList"), JS_GridX).Find(New JS_SearchBarValue("DocumentID", _DocumentID))
            Run(GetType(PI_frmPurchasingItem), _Form, "JS_ActionBar1_EditClick", _Form, EventArgs.Empty)
            Assert.Equal(CByte(3), _Form.Status)
            CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text = "Sửa"
            ' Lưu through the bar's own button, then Thêm and Khôi phục.
            Run(GetType(JS_ActionBar), Member(_Form, "JS_ActionBar1"), "btnSave_Click", Nothing, EventArgs.Empty)
            For Each _Handler As String In {"JS_ActionBar1_AddClick", "JS_ActionBar1_UndoClick"}
                Run(GetType(PI_frmPurchasingItem), _Form, _Handler, _Form, EventArgs.Empty)
            Next
            Application.DoEvents()
            Assert.Equal("Sửa", CType(Member(_Form, "txtMemoVN"), JS_TextBox).Text)
        End Using
        Assert.Equal("Sửa", Data.JS_fReturn1Value("SELECT MemoVN FROM PI_tblPurchasingItem WHERE DocumentID='" & _DocumentID & "'", False))
    End Sub

    <Fact>
    Public Sub InvoicePick_OffersThePurchasesBoughtWithoutInvoiceOfItsVendor()
        Data.JS_fExecuteNonQuery("DELETE FROM PI_tblPurchasingItem WHERE MRowID LIKE 'PIVP%'")
        Data.JS_fExecuteNonQuery("INSERT INTO PI_tblPurchasingItem (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID, InvObjectID, OrglID, iApp, iData, IsNoneVAT, IsHadVP, IsImport) " &
                                 "VALUES ('PIVP1', 'PIVP1', GETDATE(), 'PI', 'CN01', 'PIV', 'PIV', 'VND', 1, 1, 1, 0, 0), ('PIVP2', 'PIVP2', GETDATE(), 'PI', 'CN01', 'PIV', 'PIV', 'VND', 1, 1, 0, 0, 0)")
        Using _Form As New PI_frmPurchasingInvoicePI With {.MenuAllow = New JS_MenuAllow("VP"), .VenObjectID = "PIV", .InvObjectID = "PIV", .OrglID = "VND", .PIList = New Cyvotor.ALL.AP_DocumentList}
            _Form.Show()
            Application.DoEvents()
            Dim _List As DataTable = GetType(PI_frmPurchasingInvoicePI).GetField("_dtList", _Flags).GetValue(_Form)
            Assert.Equal({"PIVP1"}, _List.AsEnumerable().Select(Function(r) CStr(r("MRowID"))).Where(Function(x) x.StartsWith("PIVP")).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseWithoutItsInvoice_OwesNoVATUntilItsInvoiceBooksItOnceOnTheRePost()
        ' 10 x 100 of PIB bought ticked 'Chưa nhận hóa đơn', saved from its screen: stock against the vendor, no VAT yet.
        Dim _PI As String, _VP As String, _Pick As String = Funs.JS_NewID()
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            Dim _Type As Type = Fill(_Form, "", "", New Object() {"PIB", 10D, 100D})
            CType(Member(_Form, "chkIsNoneVAT"), JS_CheckBox).Checked = True
            Run(_Type, _Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
            _PI = CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text
        End Using
        Dim _VAT As Func(Of String, Decimal) = Function(_IDs) CDec(Data.JS_fReturn1Value("SELECT ISNULL(SUM(Debit), 0) FROM GJ_tblJournalEntryDetail " &
            "WHERE AccountID='1331' AND MRowID IN (" & _IDs & ")", False))
        Dim _Debt As Func(Of String, Decimal) = Function(_IDs) CDec(Data.JS_fReturn1Value("SELECT ISNULL(SUM(BaseBal), 0) FROM DM_tblDebtList " &
            "WHERE MRowID IN (" & _IDs & ")", False))
        Assert.Equal(0D, _VAT("'" & _PI & "'"))
        Assert.Equal(1000D, _Debt("'" & _PI & "'"))
        ' Its invoice (VP) takes its line from the pick; the re-post (GZP) of the day books the VAT, once.
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('" & _Pick & "', 'MRowID', '" & _PI & "')")
        Using _Form As New PI_frmPurchasingInvoice With {.MenuAllow = New JS_MenuAllow("VP")}
            Dim _Handle As IntPtr = _Form.Handle
            Run(GetType(PI_frmEntry), _Form, "Me_Load", _Form, EventArgs.Empty)
            Run(GetType(PI_frmEntry), _Form, "JS_ActionBar1_AddClick", _Form, EventArgs.Empty)
            CType(Member(_Form, "cmbObjectID"), JS_ComboEx).Text = "PIV"
            CType(Member(_Form, "cmbOrglID"), JS_ComboEx).Text = "VND"
            Run(GetType(PI_frmEntry), _Form, "LoadLines", "PI_spPurchasingInvoiceDetail_PI", _Pick, New String() {}, New Object() {})
            Run(GetType(PI_frmEntry), _Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
            _VP = CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text
        End Using
        Assert.True(Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Post", {"@MRowID", "@Date1", "@Date2"}, {"%", Today, Today}, True))
        Assert.Equal(100D, _VAT("'" & _PI & "', '" & _VP & "'"))
        Assert.Equal(1100D, _Debt("'" & _PI & "', '" & _VP & "'"))
    End Sub

    <Fact>
    Public Sub Order_TakesWhatARequestStillNeedsAndAPurchaseWhatTheOrderStillAwaits()
        ' A request for 10 of PIB, saved from its staged line (with its own RowID, as the screen gives it).
        Dim _PR As String = Funs.JS_NewID(), _Session As String = Funs.JS_NewID()
        Data.JS_fExecuteNonQuery("PI_spPurchasingRequestDetailTmp_Save", {"@SRowID", "@SOMRowID", "@SODRowID", "@PBMRowID", "@PBDRowID", "@ItemID",
            "@ColorID", "@ItemSize", "@StoreID", "@Date1", "@Date2", "@Factor", "@InvQty", "@VolQty", "@Remarks", "@iRow", "@SessionID"},
            {Funs.JS_NewID(), "", "", "", "", "PIB", "", 0, "PIK", Today, Today, 1D, 10D, 10D, "", 1, _Session}, True)
        Assert.True(Data.JS_fExecuteNonQuery("PI_spPurchasingRequest_Save", {"@MRowID", "@DocumentID", "@DocumentDate", "@MemoVN", "@MemoEG",
            "@BuymanID", "@ExecutorID", "@ContractID", "@iPRType", "@ProfileID", "@BranchID", "@TransID", "@iApp", "@iStatus", "@AutomaticText",
            "@CreatorID", "@iSave", "@SessionID"}, {_PR, "PRT1", Today, "", "", "", "", "", 0, "", "CN01", "PR", 2, 0, "", "ADMIN", 2, _Session}, True))
        Dim _Status As Func(Of String, String, Integer) = Function(_Table, _ID) CInt(Data.JS_fReturn1Value("SELECT iStatus FROM " & _Table &
                                                                                                         " WHERE MRowID='" & _ID & "'", False))
        ' The order picks the request and orders 6 of the 10: the request is ordered in part, 4 are left to pick.
        Dim _Pick As String = Funs.JS_NewID()
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('" & _Pick & "', 'MRowID', '" & _PR & "')")
        Dim _PO As String
        Using _Form As New PI_frmPurchasingOrder With {.MenuAllow = New JS_MenuAllow("PO")}
            Dim _Handle As IntPtr = _Form.Handle
            _PO = Entry(_Form, "LoadPR", _Pick)
        End Using
        Assert.Equal(10D, CDec(Data.JS_fReturn1Value("SELECT SUM(InvQty) FROM PI_tblPurchasingOrderDetail WHERE MRowID='" & _PO & "'", False)))
        Assert.Equal(2, _Status("PI_tblPurchasingRequest", _PR))
        Data.JS_fExecuteNonQuery("UPDATE PI_tblPurchasingOrderDetail SET InvQty = 6 WHERE MRowID='" & _PO & "'")
        Data.JS_fExecuteNonQuery("PI_spPurchasing_Status", {}, {}, True)
        Assert.Equal(1, _Status("PI_tblPurchasingRequest", _PR))
        Assert.Equal(4D, CDec(Data.JS_fReturnDataTable("PI_spPurchasingOrderDetail_PR", {"@SessionID"}, {_Pick}, True).Rows(0)("InvQty")))
        ' The purchase takes the order's 6 at its cost: the order is received in full and its line locked.
        Data.JS_fExecuteNonQuery("DELETE FROM AP_tblSessionList WHERE SessionID='" & _Pick & "'")
        Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('" & _Pick & "', 'MRowID', '" & _PO & "')")
        Dim _PI As String
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            _PI = Entry(_Form, "LoadPO", _Pick)
        End Using
        Dim _Line As DataRow = Data.JS_fReturnDataTable("PI_spPurchasingItemDetail_Load", {"@MRowID"}, {_PI}, True).Rows(0)
        Assert.Equal(6D, CDec(_Line("InvQty")))
        Assert.Equal(_PO, _Line("POMRowID"))
        Assert.Equal(2, _Status("PI_tblPurchasingOrder", _PO))
        Assert.Equal(2, CInt(Data.JS_fReturn1Value("SELECT iLock FROM PI_tblPurchasingOrderDetail WHERE MRowID='" & _PO & "'", False)))
        Assert.Equal(0, Data.JS_fReturnDataTable("PI_spPurchasingItemDetail_PO", {"@SessionID"}, {_Pick}, True).Rows.Count)
        ' Deleting the purchase opens the order again.
        Data.JS_fExecuteNonQuery("PI_spPurchasingItem_Del", {"@MRowID"}, {_PI}, True)
        Assert.Equal(0, _Status("PI_tblPurchasingOrder", _PO))
    End Sub

    <Fact>
    Public Sub Order_ALineTakenOffWithTheGridBarIsNotSaved()
        ' Three lines; the middle one is taken off with the grid bar while its quantity is being edited.
        Using _Form As New PI_frmPurchasingOrder With {.MenuAllow = New JS_MenuAllow("PO")}
            ' The action bar joins its form when it loads, as shown; then adding unlocks the lines for the grid bar.
            CType(Member(_Form, "JS_ActionBar1"), JS_ActionBar).SetAllow(_Form)
            Dim _Type As Type = Fill(_Form, "", "", New Object() {"PIA", 2D, 10000D}, New Object() {"PIB", 3D, 20000D}, New Object() {"PIC", 4D, 30000D})
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            _dgv.CurrentCell = _dgv("InvQty", 1)
            _dgv.BeginEdit(True)
            Dim _Bar As JS_GridBar = Member(_Form, "JS_GridBar1")
            Run(GetType(JS_GridBar), _Bar, "btnRemove_Click", _Bar, EventArgs.Empty)
            Run(_Type, _Form, "JS_ActionBar1_SaveClick", _Form, EventArgs.Empty)
            Dim _Saved As DataTable = Data.JS_fReturnDataTable("SELECT ItemID, InvQty, BaseAmtBefVAT FROM PI_tblPurchasingOrderDetail WHERE MRowID=@M ORDER BY iRow",
                                                               {"@M"}, {CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text}, False)
            Assert.Equal({"PIA 2 20000", "PIC 4 120000"}, _Saved.Rows.Cast(Of DataRow)().Select(Function(r) String.Format("{0} {1:0} {2:0}", r(0), r(1), r(2))).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CostRun_KeepsThePurchasesVATAndAveragesTypedReceiptsUnlessTheyAreToTakeTheAverage()
        Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, StoreID, InvAcctID, InVATID) VALUES ('PID', N'Vật tư D', 'CAI', 'CAI', 'PIK', '152', 'PIT10')")
        Dim _PI As String
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            _PI = Entry(_Form, "", "", New Object() {"PID", 5D, 100000D})
        End Using
        IVTests.Voucher("II", Today, "PID", 2D, 110000D, "PIK")
        IVTests.Voucher("IE", Today, "PID", 3D, 0D, "PIK")
        ' A delivery of one, its cost unknown when saved.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingItem (MRowID, DocumentID, DocumentDate, TransID, DebtAcctID, BranchID, iData) " &
            "VALUES ('SIPID', 'SIPID', @D, 'SI', '131', 'CN01', 1); INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, ItemID, StoreID, InvQty, " &
            "BaseAmtBefDisc, InvAcctID, CostAcctID, SaleAcctID, iRow) VALUES ('SIPID.1', 'SIPID', 'PID', 'PIK', 1, 150000, '152', '632', '511', 1)", {"@D"}, {Today}, False))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingItem_Post", {"@MRowID"}, {"SIPID"}))
        Dim _Month As New Date(Today.Year, Today.Month, 1)
        Dim _Cost As Func(Of String, Decimal) = Function(_DocumentID) CDec(Data.JS_fReturn1Value("SELECT D.CostAmt FROM IV_tblIEInventoryDetail D " &
            "JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID WHERE G.DocumentID='" & _DocumentID & "'", False))
        Using _Form As New IV.IV_frmInventoryAVG
            Dim _Handle As IntPtr = _Form.Handle
            ' Run and then post, as Thực hiện does, with "Áp giá cho phiếu nhập nội bộ" unticked (0) and then ticked (1).
            For Each _Option As Integer In {0, 1}
                Dim _Run As New JS_MenuRun With {.Date1 = _Month, .Date2 = _Month.AddMonths(1).AddDays(-1), .BranchID = "%", .EntryID = "CN01", .Year1 = 1,
                                                 .iOption = _Option, .iData = 1}
                For Each _Step As String In {"Run", "RunPost"}
                    Assert.True(CBool(GetType(IV.IV_frmInventoryAVG).GetMethod(_Step, _Flags, Nothing, {GetType(JS_MenuRun)}, Nothing).Invoke(_Form, {_Run})))
                Next
                ' Unticked, the receipt typed at 110,000 counts: (500,000 + 220,000) / 7 = 102,857.14 a unit issued; ticked, it takes the
                ' purchase's 100,000 itself.
                Assert.Equal(If(_Option = 0, 308571D, 300000D), _Cost("IEPID"))
                Assert.Equal(If(_Option = 0, 220000D, 200000D), _Cost("IIPID"))
                ' The purchase keeps its own journal entry, VAT line included.
                Dim _Entry As DataTable = Data.JS_fReturnDataTable("SELECT AccountID, Debit FROM GJ_tblJournalEntryDetail WHERE MRowID=@ID", {"@ID"}, {_PI}, False)
                Assert.Equal(50000D, CDec(_Entry.Compute("SUM(Debit)", "AccountID='1331'")))
                Assert.Equal(500000D, CDec(_Entry.Compute("SUM(Debit)", "AccountID='152'")))
                ' The delivery books the average as its cost, beside its sale.
                _Entry = Data.JS_fReturnDataTable("SELECT AccountID, Debit FROM GJ_tblJournalEntryDetail WHERE MRowID='SIPID'", False)
                Assert.Equal(If(_Option = 0, 102857D, 100000D), CDec(_Entry.Compute("SUM(Debit)", "AccountID='632'")))
                Assert.Equal(150000D, CDec(_Entry.Compute("SUM(Debit)", "AccountID='131'")))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PurchasingSum_NetsWhatWasBoughtAndWhatWasReturned()
        Using _Form As New PI_frmPurchasingItem With {.MenuAllow = New JS_MenuAllow("PI")}
            Entry(_Form, "", "", New Object() {"PIC", 5D, 100D})
        End Using
        Using _Form As New PI_frmPurchasingReturn With {.MenuAllow = New JS_MenuAllow("PT")}
            Entry(_Form, "", "", New Object() {"PIC", 2D, 100D})
        End Using
        Using _Form As New PI_rptPurchasingSum With {.MenuAllow = New JS_MenuAllow("PIY13")}
            Dim _Handle As IntPtr = _Form.Handle
            Dim _Run As New JS_MenuRun With {.SessionID = Funs.JS_NewID(), .Date1 = Today, .Date2 = Today, .ObjectID = "%", .EmployeeID = "%",
                                             .CreatorID = "%", .ItemID = "PIC", .iData = 1}
            Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('" & _Run.SessionID & "', 'BranchID', 'CN01')")
            Assert.True(CBool(Run(GetType(PI_rptPurchasing), _Form, "RunSP", _Run)))
        End Using
        Dim _Sum As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & "_PI_tmpPurchasingSum]", False).Rows(0)
        Assert.Equal(5D, CDec(_Sum("InvQtyPI")))
        Assert.Equal(2D, CDec(_Sum("InvQtyPT")))
        Assert.Equal(3D, CDec(_Sum("InvQty")))
        Assert.Equal(300D, CDec(_Sum("BaseAmtBefVAT")))
        Assert.Equal(330D, CDec(_Sum("BaseAmtAftVAT")))
    End Sub
End Class
