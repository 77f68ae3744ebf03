Imports System.Reflection
Imports Cyvotor.SI
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 032_CyvotorSI's planning screens on their lines, run on the screens' own grids without opening
''' them: a master plan makes or buys the rest of a requirement, its parts add up to the requirement and it splits
''' into purchase, production and processing lines; a sales plan line keeps quantities, prices and amount together; a
''' delivery's debt carries its invoice number.
''' </summary>
Public Class SITests
    Implements IClassFixture(Of SqlServerFixture)
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, _Flags).GetValue(_Obj, Nothing)
    End Function
    Private Shared Function Field(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetField(_Name, _Flags).GetValue(_Obj)
    End Function
    Private Shared Function Run(ByVal _Obj As Object, ByVal _Name As String, ParamArray _Args() As Object) As Object
        Return _Obj.GetType().GetMethod(_Name, _Flags).Invoke(_Obj, _Args)
    End Function
    ''' <summary>
    ''' A table with the named columns (typed by the first row) and the given rows.
    ''' </summary>
    Private Shared Function Table(ByVal _Cols As String(), ParamArray _Rows()() As Object) As DataTable
        Dim _dt As New DataTable
        For i As Integer = 0 To _Cols.Length - 1
            _dt.Columns.Add(_Cols(i), If(_Rows.Length > 0, _Rows(0)(i).GetType(), GetType(String)))
        Next
        For Each _Row As Object() In _Rows
            _dt.Rows.Add(_Row)
        Next
        Return _dt
    End Function

    <Fact>
    Public Sub MasterPlan_TheRestOfARequirementIsMadeOrBoughtAndMustAddUp()
        Using _Form As New SI_frmMasterPlan
            Dim _Handle As IntPtr = _Form.Handle
            Dim _Cols As String() = {"SODRowID", "Factor", "InvUMID", "VolUMID", "IsDiff", "iFLevel", "iFGood", "InvQtyRQ", "InvQtyBA", "VolQtyBA",
                                     "InvQtyPR", "VolQtyPR", "InvQtyMR", "VolQtyMR", "InvQtyOR", "VolQtyOR", "InvQtyRSum", "VolQtyRSum"}
            ' A semi-finished line (level 1), a bought line and a line allowed to differ, each needing 10.
            Dim _dt As DataTable = Table(_Cols,
                New Object() {"D1", 2D, "CAI", "CAI", False, 1, 0, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D},
                New Object() {"D2", 2D, "CAI", "CAI", False, 0, 0, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D},
                New Object() {"D3", 2D, "CAI", "CAI", True, 0, 0, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D})
            Dim _dgv As JS_GridX = Member(_Form, "dgvPlan")
            _dgv.DataSource = _dt
            For i As Integer = 0 To 2
                _dt.Rows(i)("InvQtyBA") = 3D
                Run(_Form, "PlanQtyCalc", "InvQtyBA", i)
            Next
            Assert.Equal(7D, CDec(_dt.Rows(0)("InvQtyMR")))
            Assert.Equal(14D, CDec(_dt.Rows(0)("VolQtyMR")))
            Assert.Equal(0D, CDec(_dt.Rows(0)("InvQtyPR")))
            Assert.Equal(7D, CDec(_dt.Rows(1)("InvQtyPR")))
            Assert.Equal(0D, CDec(_dt.Rows(1)("InvQtyMR")))
            Assert.Equal(10D, CDec(_dt.Rows(1)("InvQtyRSum")))
            Assert.Equal(3D, CDec(_dt.Rows(2)("InvQtyRSum")))
            Assert.True(CBool(Run(_Form, "CheckPlan")))

            _dt.Rows(1)("InvQtyPR") = 6D
            Assert.False(CBool(Run(_Form, "CheckPlan")))
            Assert.NotEqual("", _dgv.Item("InvQtyRQ", 1).ErrorText)
            Assert.Equal("", _dgv.Item("InvQtyRQ", 2).ErrorText)
        End Using
    End Sub

    <Fact>
    Public Sub MasterPlan_SplitsEachLineIntoPurchaseProductionAndProcessing()
        Using _Form As New SI_frmMasterPlan
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "cmbBranchID"), JS_ComboEx).Text = "CN01"
            Dim _Detail As SI_clsMasterPlanDetail = Field(_Form, "_Detail")
            _Detail.DataList = Table({"SODRowID", "ItemID", "InvQtyPR", "VolQtyPR", "InvQtyMR", "VolQtyMR", "InvQtyOR", "VolQtyOR"},
                                     New Object() {"D1", "TP", 4D, 8D, 6D, 12D, 0D, 0D})
            Dim _Sub As SI_clsMasterPlanSub = Field(_Form, "_Sub")
            _Sub.DataList = Table({"RowID", "SODRowID", "RecType", "TransID", "BranchID", "ObjectID", "ItemID", "InvQty", "VolQty", "Date1", "Date2"},
                                  New Object() {"R0", "D1", 1, "MR", "CN01", "", "TP", 6D, 12D, #1/5/2024#, #1/9/2024#})
            Run(_Form, "PlanSplit")
            Dim _Lines = _Sub.DataList.Select("", "RecType")
            Assert.Equal(2, _Lines.Length)
            ' The production line already matched the plan and keeps its id and dates.
            Assert.Equal("R0", _Lines(1)("RowID"))
            Assert.Equal(#1/9/2024#, CDate(_Lines(1)("Date2")))
            Assert.Equal("PR", _Lines(0)("TransID"))
            Assert.Equal(4D, CDec(_Lines(0)("InvQty")))
            Assert.Equal(8D, CDec(_Lines(0)("VolQty")))
            Assert.True(CBool(Run(_Form, "BalancePR")))

            ' A changed purchase quantity replaces the purchase line, keeping its supplier.
            _Lines(0)("ObjectID") = "NCC1"
            _Detail.DataList.Rows(0)("InvQtyPR") = 5D
            Run(_Form, "PlanSplit")
            Dim _PR = _Sub.DataList.Select("RecType=0")
            Assert.Equal(1, _PR.Length)
            Assert.Equal(5D, CDec(_PR(0)("InvQty")))
            Assert.Equal("NCC1", _PR(0)("ObjectID"))
            Assert.Equal(1, _Sub.DataList.Select("RowID='R0'").Length)
            Assert.Equal(1, CType(Member(_Form, "dgvPR"), JS_GridX).RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub SellingPlan_LineKeepsQuantitiesPricesAndAmountTogether()
        Using _Form As New SI_frmSellingPlan
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Table({"Factor", "InvQty", "VolQty", "InvUnit", "VolUnit", "BaseAmt"}, New Object() {12D, 10D, 0D, 0D, 0D, 0D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(_Form, "PlanCalc", "InvQty", 0)
            Assert.Equal(120D, CDec(_dt.Rows(0)("VolQty")))
            _dt.Rows(0)("InvUnit") = 60D
            Run(_Form, "PlanCalc", "InvUnit", 0)
            Assert.Equal(600D, CDec(_dt.Rows(0)("BaseAmt")))
            Assert.Equal(5D, CDec(_dt.Rows(0)("VolUnit")))
            _dt.Rows(0)("BaseAmt") = 720D
            Run(_Form, "PlanCalc", "BaseAmt", 0)
            Assert.Equal(72D, CDec(_dt.Rows(0)("InvUnit")))
            Assert.Equal(720D, CDec(_dt.Rows(0)("BaseAmt")))
            _dt.Rows(0)("VolQty") = 60D
            Run(_Form, "PlanCalc", "VolQty", 0)
            Assert.Equal(5D, CDec(_dt.Rows(0)("InvQty")))
            Assert.Equal(360D, CDec(_dt.Rows(0)("BaseAmt")))
        End Using
    End Sub
    ''' <summary>
    ''' A delivery posts its stock voucher and journal entry; the ledger's re-post (GJ_frmRePost: '%' and a range, no @iPost)
    ''' posts each delivery of the range, @iPost 0 takes the postings of its range away, and a delete takes its own.
    ''' </summary>
    <Fact>
    Public Sub SellingItem_PostWritesStockAndEntryForEachDeliveryOfTheRangeAndItsListFindsIt()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, iItem) VALUES ('SIP1', 'Hang', 1)"))
        For Each _Doc As String() In {New String() {"SIP-A", "2026-12-10", "100"}, New String() {"SIP-B", "2026-12-20", "200"}}
            Assert.True(Data.JS_fExecuteNonQuery(String.Format("INSERT INTO SI_tblSellingItem (MRowID, DocumentID, DocumentDate, TransID, " &
                "DebtAcctID, VATAcctID, BranchID) VALUES ('{0}', '{0}', '{1}', 'SI', '131', '3331', 'CN01'); INSERT INTO SI_tblSellingItemDetail " &
                "(RowID, MRowID, ItemID, InvQty, BaseAmtBefDisc, BaseAmtVAT, AmtCost, SaleAcctID, CostAcctID, InvAcctID, iRow) VALUES " &
                "('{0}.1', '{0}', 'SIP1', 2, {2}, 10, 60, '511', '632', '156', 1)", _Doc(0), _Doc(1), _Doc(2))))
        Next
        Dim _Posted = Function() Data.JS_fReturnDataTable("SELECT G.MRowID, SUM(D.Debit) AS Debit, (SELECT COUNT(*) FROM IV_tblIEInventoryDetail V " &
            "WHERE V.MRowID = G.MRowID) AS Lines FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID " &
            "WHERE G.MRowID LIKE 'SIP-%' GROUP BY G.MRowID ORDER BY G.MRowID", False)
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingItem_Post", {"@MRowID"}, {"SIP-A"}))
        Assert.Equal(1, _Posted().Rows.Count)
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingItem_Post", {"@MRowID", "@Date1", "@Date2"}, {"%", #12/1/2026#, #12/31/2026#}))
        Dim _dt As DataTable = _Posted()
        Assert.Equal({170D, 270D}, {CDec(_dt.Rows(0)("Debit")), CDec(_dt.Rows(1)("Debit"))})
        Assert.Equal(1, CInt(_dt.Rows(1)("Lines")))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingItem_Post", {"@MRowID", "@Date1", "@Date2", "@iPost"}, {"%", #12/15/2026#, #12/31/2026#, 0}))
        Assert.Equal("SIP-A", _Posted().Rows(0)("MRowID"))
        Assert.Equal(1, _Posted().Rows.Count)
        ' The delivery list's search (SI_frmSellingItem): a typed number with the list's own conditions on the delivery (G, S).
        Dim _List As String = Funs.JS_NewID()
        QCCheckingTests.Picked(_List, "BranchID", "%")
        Dim _Found As DataTable = Data.JS_fReturnDataTable("SI_spSellingItem_Find", {"@SessionID", "@Where1", "@Where2", "@OutputName"},
            {_List, " WHERE (DocumentID LIKE N'%SIP-B%') AND (S.IsST=0) AND (G.TransID='SI')", "", ""}, True)
        Assert.Equal("SIP-B", _Found.Rows.Cast(Of DataRow)().Single()("DocumentID"))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingItem_Del", {"@MRowID"}, {"SIP-A"}))
        Assert.Equal(0, _Posted().Rows.Count)
    End Sub
    ''' <summary>
    ''' A delivery's lines pass the stock check (SI_frmSellingItem.CheckItemBal) while the store holds them: 10 received, 2 pass
    ''' and 12 are refused.
    ''' </summary>
    <Fact>
    Public Sub SellingItem_LinesPassTheStockCheckWhileTheStoreHoldsThem()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES " &
            "('SIB-NK', 'SIB-NK', '2026-12-01', 'II', 'CN01'); INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, ColorID, ItemSize, " &
            "StoreID, InvQty, VolQty, iRow) VALUES ('SIB-NK.1', 'SIB-NK', 'SIB1', 'ZZZ', 0, 'SIBK', 10, 10, 1)"))
        For Each _Qty As Decimal In {2D, 12D}
            Dim _List As New Cyvotor.ALL.AP_ItemList With {.StoreID = "SIBK", .ItemID = "SIB1", .ColorID = "ZZZ", .InvQty = _Qty, .VolQty = _Qty}
            _List.RowAdd()
            _List.SessionID = Guid.NewGuid().ToString() : _List.BranchID = "CN01" : _List.MRowID = "SIB-X"
            _List.Save()
            ' What BalCheck reads; its refusal is shown in a dialog.
            Assert.Equal(If(_Qty < 10D, 0, 1), Data.JS_fReturnDataTable("AP_spItemList_BalCheck", {"@SessionID", "@BranchID", "@MRowID", "@iData"},
                                                                         {_List.SessionID, "CN01", "SIB-X", 0}).Rows.Count)
        Next
    End Sub
    ''' <summary>
    ''' A delivery made without VAT (IsNoneVAT) leaves its VAT to the invoice that bills it: the delivery's entry and debt
    ''' hold the goods only, the invoice's entry the VAT, so the sale books its VAT once; a deleted invoice takes its VAT away.
    ''' </summary>
    <Fact>
    Public Sub SellingInvoice_BooksTheVATOfADeliveryMadeWithoutIt()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingItem (MRowID, DocumentID, DocumentDate, TransID, DebtAcctID, VATAcctID, " &
            "BranchID, InvObjectID, IsNoneVAT) VALUES ('SIN-D', 'SIN-D', '2026-12-10', 'SI', '131', '3331', 'CN01', 'KHN', 1); " &
            "INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, ItemID, InvQty, BaseAmtBefDisc, BaseAmtVAT, SaleAcctID, iRow) VALUES " &
            "('SIN-D.1', 'SIN-D', 'SIN1', 2, 100, 10, '511', 1); INSERT INTO SI_tblSellingInvoice (MRowID, DocumentID, DocumentDate, " &
            "TransID, DebtAcctID, VATAcctID, BranchID, ObjectID) VALUES ('SIN-V', 'SIN-V', '2026-12-11', 'SV', '131', '3331', 'CN01', 'KHN'); " &
            "INSERT INTO SI_tblSellingInvoiceItem (RowID, MRowID, SIMRowID, BaseAmtBefVAT, BaseAmtVAT) VALUES ('SIN-V.1', 'SIN-V', 'SIN-D', 100, 10)"))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingItem_Post", {"@MRowID"}, {"SIN-D"}))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingInvoice_Post", {"@MRowID", "@Date1", "@Date2"}, {"SIN-V", #12/1/2026#, #12/31/2026#}))
        Dim _VAT = Function() Data.JS_fReturnDataTable("SELECT D.MRowID, SUM(D.Credit) AS Credit FROM GJ_tblJournalEntryDetail D " &
            "WHERE D.MRowID LIKE 'SIN-%' AND D.AccountID = '3331' GROUP BY D.MRowID", False)
        Assert.Equal(1, _VAT().Rows.Count)
        Assert.Equal("SIN-V", _VAT().Rows(0)("MRowID"))
        Assert.Equal(10D, CDec(_VAT().Rows(0)("Credit")))
        Assert.Equal(100D, CDec(Data.JS_fReturnDataTable("SELECT SUM(Debit) FROM GJ_tblJournalEntryDetail WHERE MRowID = 'SIN-D' AND AccountID = '131'", False).Rows(0)(0)))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingInvoice_Del", {"@MRowID"}, {"SIN-V"}))
        Assert.Equal(0, _VAT().Rows.Count)
    End Sub
    <Fact>
    Public Sub SellingItem_SavedFromItsScreenGivesItsDebtTheInvoiceNumber()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, iItem) VALUES ('SINV1', 'Hang', 1)"))
        Using _Form As New SI_frmSellingItem With {.MenuAllow = New JS_MenuAllow("SI")}
            Dim _Handle As IntPtr = _Form.Handle
            Run(_Form, "Me_Load", _Form, EventArgs.Empty)
            _Form.Status = JS_eStatus.AddNew
            _Form.RowID = Funs.JS_NewID()
            CType(Member(_Form, "lblMRowID"), DevComponents.DotNetBar.LabelItem).Text = "SINV-A"
            CType(Member(_Form, "txtDocumentID"), JS_TextBox).Text = "SI2612-00001"
            CType(Member(_Form, "cldDocumentDate"), JS_Date).Value = #12/12/2026#
            CType(Member(_Form, "cmbBranchID"), JS_ComboEx).Text = "CN01"
            CType(Member(_Form, "cmbInvObjectID"), JS_ComboEx).Text = "KHI"
            CType(Member(_Form, "cmbDebtAcctID"), JS_ComboEx).Text = "131"
            CType(Member(_Form, "txtInvNo"), JS_TextBox).Text = "0000123"
            CType(Member(_Form, "cldInvDate"), JS_Date).Value = #12/12/2026#
            Run(_Form, "LoadDetail", "")
            Dim _dt As DataTable = Field(_Form, "_dtD")
            Subs.JS_sDataAddRow(_dt)
            With _dt.Rows(0)
                .Item("ItemID") = "SINV1" : .Item("InvQty") = 1D : .Item("OrglAmtBefVAT") = 500D : .Item("BaseAmtBefVAT") = 500D
                .Item("OrglAmtAftVAT") = 500D : .Item("BaseAmtAftVAT") = 500D : .Item("SaleAcctID") = "511"
            End With
            Assert.True(CBool(Run(_Form, "SaveDetail")))
            Assert.True(CBool(Run(_Form, "Save")))
        End Using
        Dim _Debt As DataRow = Data.JS_fReturnDataTable("SELECT ObjectID, InvNo, BaseBal FROM DM_tblDebtList WHERE DebtID='SINV-A'", False).Rows(0)
        Assert.Equal("0000123", _Debt("InvNo"))
        Assert.Equal(500D, CDec(_Debt("BaseBal")))
    End Sub
    ''' <summary>
    ''' A delivery line's quantity changed on the screen (QtyCalc) recosts the line from its unit cost: two units at 24,000 (48,000) cut to
    ''' one cost 24,000, as the return's line does; the amount had stayed at 48,000.
    ''' </summary>
    <Fact>
    Public Sub SellingItem_AQuantityChangedRecostsTheLineFromItsUnitCost()
        Using _Form As New SI_frmSellingItem With {.MenuAllow = New JS_MenuAllow("SI")}
            Dim _Handle As IntPtr = _Form.Handle
            Run(_Form, "Me_Load", _Form, EventArgs.Empty)
            _Form.Status = JS_eStatus.AddNew
            CType(Member(_Form, "nudOrglRate"), JS_NumericUpDown).Value = 1
            Run(_Form, "LoadDetail", "")
            Dim _dt As DataTable = Field(_Form, "_dtD")
            Subs.JS_sDataAddRow(_dt)
            With _dt.Rows(0)
                .Item("ItemID") = "SIQC1" : .Item("InvUMID") = "CAI" : .Item("VolUMID") = "CAI" : .Item("Factor") = 1D
                .Item("InvQty") = 2D : .Item("VolQty") = 2D : .Item("InvCost") = 24000D : .Item("AmtCost") = 48000D
            End With
            _dt.Rows(0)("InvQty") = 1D
            Run(_Form, "QtyCalc", "InvQty", 0)
            Assert.Equal(24000D, CDec(_dt.Rows(0)("AmtCost")))
        End Using
    End Sub
    ''' <summary>
    ''' The price list and discount policy an order or delivery line reads (SellPrice, SellDisc) when the setup says so: the list
    ''' naming the customer before the one for all customers, the largest quantity break reached, nothing past the lists' dates.
    ''' </summary>
    <Fact>
    Public Sub SellingOrder_GlassLineKeepsTheSizeOfItsDimension()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemColorList (ColorID, ColorName, IsDimension, Length, Width) VALUES ('1200-800', 'D1.200 x R800', 1, 1200, 800)"))
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingDetailTmp (SessionID, RowID, ItemID, ColorID, InvQty) VALUES ('SOG', 'SOG.1', 'KG1', '1200-800', 2)"))
        Dim _Names As String() = Split("@MRowID @DocumentID @DocumentDate @MemoVN @MemoEG @Remarks @OrglID @OrglRate @CusObjectID @InvObjectID @SalesmanID " &
            "@PaymentID @ContractID @ExecutorID @ProfileID @BranchID @TransID @DevNationID @DevPONumber @DevPODate @DevCountDate @DevName @DevAddress " &
            "@DevShipper @DevReceiver @DevNotify @DevPort1 @DevPort2 @DevPayment @iSOType @iApp @iStatus @IsParentSO @IsCZ @IsBorrow @BorrowID " &
            "@BorrowAmt @BorrowDate @BorrowDue @BorrowNotes @AutomaticText @CreatorID @iSave @SessionID")
        Dim _Given As New Dictionary(Of String, Object) From {{"@MRowID", "SOG"}, {"@DocumentDate", #12/10/2026#}, {"@TransID", "SO"}, {"@OrglRate", 1D},
            {"@iSOType", 0}, {"@iApp", 2}, {"@iStatus", 0}, {"@IsParentSO", False}, {"@IsCZ", True}, {"@IsBorrow", False}, {"@BorrowAmt", 0D},
            {"@iSave", 0}, {"@SessionID", "SOG"}}
        Dim _Values As Object() = Array.ConvertAll(_Names, Function(n) If(_Given.ContainsKey(n), _Given(n), DBNull.Value))
        Assert.True(Data.JS_fExecuteNonQuery("SI_spSellingOrder_Save", _Names, _Values))
        Dim _Line As DataRow = Data.JS_fReturnDataTable("SELECT Length, Width FROM SI_tblSellingOrderDetail WHERE MRowID = 'SOG'", False).Rows(0)
        Assert.Equal(1200D, CDec(_Line("Length")))
        Assert.Equal(800D, CDec(_Line("Width")))
    End Sub

    ''' <summary>
    ''' The tables the reports' screens hand to the preview: an order's bill of materials (the order's drill-down BOM) gives
    ''' each product's materials and each material's total, and the loan contracts report (SIY59) fills the table its screen reads.
    ''' </summary>
    <Fact>
    Public Sub Reports_FillTheTablesTheirScreensRead()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingOrder (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES " &
            "('SOB', 'SOB', '2026-12-10', 'SO', 'CN01'); INSERT INTO SI_tblSellingOrderDetail (RowID, MRowID, ItemID, InvQty, iRow) VALUES " &
            "('SOB.1', 'SOB', 'SOBF1', 2, 1), ('SOB.2', 'SOB', 'SOBF2', 3, 2); INSERT INTO PM_tblProductionNorm (MRowID, FItemID) VALUES " &
            "('PNB1', 'SOBF1'), ('PNB2', 'SOBF2'); INSERT INTO PM_tblProductionNormMaterial (RowID, MRowID, MItemID, InvQty, iRow) VALUES " &
            "('PNB1.1', 'PNB1', 'SOBM', 4, 1), ('PNB2.1', 'PNB2', 'SOBM', 5, 1)"))
        Common.JS_IsSVRMode = True
        Try
            Dim _FR As New JS_MenuRun With {.EntryID = "SOB"}
            Assert.True(New SO_ContextMenu().RunBOM(_FR))
            Assert.Equal(2, Data.JS_fReturnDataTable(_FR.SQL, False).Rows.Count)
            Dim _Total As DataTable = Data.JS_fReturnDataTable(_FR.SQL1, False)
            Assert.Equal(23D, CDec(_Total.Rows(0)("InvQty")))
            Using _Form As New SI_rptBorrowSO
                Assert.True(_Form.RunSP(New JS_MenuRun With {.SessionID = "SOB", .Date1 = #12/1/2026#, .Date2 = #12/31/2026#, .ObjectID = "%", .iOption = 3}))
            End Using
            Assert.NotNull(Data.JS_fReturnDataTable("SELECT * FROM [z" & Common.JS_OutputName & "_SI_rptBorrowSO]", False))
        Finally
            Common.JS_IsSVRMode = False
        End Try
    End Sub

    ''' <summary>
    ''' A return (SI_frmSellingReturn) opened with Thêm and given the lines of a delivery (_ID) of two _ID1 at 24,000 each and
    ''' one _ID2, as its button 9 hands on the delivery picked (LoadLines).
    ''' </summary>
    Private Shared Function ReturnOf(ByVal _Form As SI_frmSellingReturn, ByVal _ID As String) As DataTable
        Assert.True(Data.JS_fExecuteNonQuery(String.Format("INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, iItem) VALUES " &
            "('{0}1', 'Hang 1', 'CAI', 'CAI', 1), ('{0}2', 'Hang 2', 'CAI', 'CAI', 1); INSERT INTO SI_tblSellingItem (MRowID, DocumentID, " &
            "DocumentDate, TransID, BranchID) VALUES ('{0}', '{0}', '2026-12-10', 'SI', 'CN01'); INSERT INTO SI_tblSellingItemDetail (RowID, " &
            "MRowID, ItemID, StoreID, Factor, InvQty, VolQty, InvUnit, OrglAmtBefDisc, BaseAmtBefDisc, VATID, InvCost, AmtCost, InvAcctID, " &
            "CostAcctID, SaleAcctID, DiscAcctID, iRow) VALUES ('{0}.1', '{0}', '{0}1', 'K01', 1, 2, 2, 35000, 70000, 70000, 'V10', 24000, 48000, " &
            "'156', '632', '511', '5211', 1), ('{0}.2', '{0}', '{0}2', 'K01', 1, 1, 1, 20000, 20000, 20000, 'V10', 10000, 10000, '156', '632', " &
            "'511', '5211', 2)", _ID)))
        Dim _Pick As String = Funs.JS_NewID()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) VALUES ('" & _Pick & "', 'MRowID', '" & _ID & "')"))
        Dim _Handle As IntPtr = _Form.Handle
        Run(_Form, "Me_Load", _Form, EventArgs.Empty)
        Run(_Form, "JS_ActionBar1_AddClick", _Form, EventArgs.Empty)
        ' Thêm's unlocking of the header and lines (JS_ActionBar.EditLock), which the bar skips while the tests run as in a designer.
        Subs.JS_sEditLock(_Form, False)
        Run(_Form, "LoadLines", Data.JS_fReturnDataTable("SI_spSellingItemDetail_SI", {"@SessionID"}, {_Pick}, True), True)
        Return CType(Field(_Form, "_dtD"), DataTable)
    End Function
    ''' <summary>
    ''' One of the two units returned comes back into stock at the cost of one (24,000), not of the delivered line (48,000).
    ''' </summary>
    <Fact>
    Public Sub SellingReturn_PartOfADeliveryLineComesBackAtTheCostOfWhatIsReturned()
        Using _Form As New SI_frmSellingReturn With {.MenuAllow = New JS_MenuAllow("ST")}
            Dim _dt As DataTable = ReturnOf(_Form, "STA")
            Assert.Equal(48000D, CDec(_dt.Rows(0)("AmtCost")))
            _dt.Rows(0)("InvQty") = 1D
            Run(_Form, "QtyCalc", "InvQty", 0)
            Assert.Equal(24000D, CDec(_dt.Rows(0)("AmtCost")))
            Assert.Equal(24000D, CDec(_dt.Rows(0)("VolCost")))
        End Using
    End Sub
    ''' <summary>
    ''' A line taken off the return with its grid's menu (Xóa dòng đang chọn), while a cell of it is being edited, is not
    ''' among the lines the return stages for its save (SaveDetail): STB1 is returned alone.
    ''' </summary>
    <Fact>
    Public Sub SellingReturn_ALineTakenOffWithTheGridMenuIsNotSaved()
        Using _Form As New SI_frmSellingReturn With {.MenuAllow = New JS_MenuAllow("ST")}
            ReturnOf(_Form, "STB")
            Dim _dgv As JS_GridX = Member(_Form, "dgvDetail")
            _dgv.CurrentCell = _dgv("InvQty", 1)
            _dgv.BeginEdit(True)
            Dim _Menu As ContextMenuStrip = GetType(JS_Grid).GetField("mnuDefault", _Flags).GetValue(_dgv)
            GetType(JS_Grid).GetMethod("mnu_Click", _Flags).Invoke(_dgv, {_Menu.Items("mnuDel1"), EventArgs.Empty})
            Assert.Equal(1, _dgv.RowCount)
            Dim _Session As String = Funs.JS_NewID()
            Assert.True(CBool(Run(_Form, "SaveDetail", _Session)))
            Dim _Staged As DataTable = Data.JS_fReturnDataTable("SELECT ItemID FROM SI_tblSellingDetailTmp WHERE SessionID=@S", {"@S"}, {_Session}, False)
            Assert.Equal({"STB1"}, _Staged.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ItemID"))).ToArray())
        End Using
    End Sub
    <Fact>
    Public Sub PriceAndDiscountLists_GiveTheLineItsPriceAndDiscount()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingPrice (MRowID, DocumentDate, Date1, Date2, BranchID, OrglID, TransID) VALUES " &
            "('SPX-A', '2026-12-01', '2026-12-01', '2026-12-31', 'CN01', 'VND', 'SPM'), ('SPX-B', '2026-12-02', '2026-12-01', '2026-12-31', 'CN01', 'VND', 'SPM'); " &
            "INSERT INTO SI_tblSellingPriceObj (RowID, MRowID, ObjectID) VALUES ('SPX-B.O', 'SPX-B', 'KHP'); INSERT INTO SI_tblSellingPriceDetail " &
            "(RowID, MRowID, ItemID, ColorID, InvQty, InvUnit) VALUES ('SPX-A.1', 'SPX-A', 'SPX1', 'ZZZ', 0, 90), ('SPX-B.1', 'SPX-B', 'SPX1', 'ZZZ', 0, 80); " &
            "INSERT INTO SI_tblSellingDisc (MRowID, DocumentDate, Date1, Date2, BranchID) VALUES ('SDX', '2026-12-01', '2026-12-01', '2026-12-31', 'CN01'); " &
            "INSERT INTO SI_tblSellingDiscDetail (RowID, MRowID, ItemID, ColorID, InvQty, DiscPer) VALUES ('SDX.1', 'SDX', 'SPX1', 'ZZZ', 0, 5), " &
            "('SDX.2', 'SDX', 'SPX1', 'ZZZ', 10, 8)"))
        For Each _Case As Object() In {New Object() {"KHP", 2D, #12/15/2026#, 80D, 5D}, New Object() {"KHQ", 12D, #12/15/2026#, 90D, 8D},
                                       New Object() {"KHQ", 2D, #1/5/2027#, 0D, 0D}}
            Dim _Price As New SellPrice With {.ObjectID = _Case(0), .BranchID = "CN01", .SellDate = _Case(2), .ItemID = "SPX1", .InvQty = _Case(1)}
            _Price.Load()
            Dim _Disc As New SellDisc With {.ObjectID = _Case(0), .BranchID = "CN01", .SellDate = _Case(2), .ItemID = "SPX1", .InvQty = _Case(1)}
            _Disc.Load()
            Assert.Equal({CDec(_Case(3)), CDec(_Case(4))}, {_Price.InvUnit, _Disc.DiscPer})
        Next
    End Sub

    ''' <summary>
    ''' The discount policy (SD) and the price lists (SPM, SPS), each saved from its screen with two item lines, print those lines in
    ''' the preview of its own menu; their print had gone to a print screen that none of them has, and nothing opened. Their lists
    ''' show the documents' numbers.
    ''' </summary>
    <Fact>
    Public Sub PriceListsAndDiscounts_SavedWithTwoLinesPrintThem()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName) VALUES ('SLP1', N'Một'), ('SLP2', N'Hai')"))
        Dim _Before As List(Of Cyvotor.FR.FR_frmFRViewer) = Windows.Forms.Application.OpenForms.OfType(Of Cyvotor.FR.FR_frmFRViewer)().ToList()
        Dim _Base As Type = GetType(SI_frmSellingDisc)
        Common.JS_IsDesignMode = False
        Try
            For Each _Screen As SI_frmSellingDisc In {FATests.Open(Of SI_frmSellingDisc)("SD"), FATests.Open(Of SI_frmSellingPrice)("SPM"),
                                                      FATests.Open(Of SI_frmSellingPriceStd)("SPS")}
                Using _Screen
                    _Base.GetMethod("JS_ActionBar1_AddClick", _Flags).Invoke(_Screen, {Nothing, EventArgs.Empty})
                    CType(Member(_Screen, "txtDocumentID"), JS_TextBox).Text = _Screen.TransID & "-P1"
                    CType(Member(_Screen, "cmbSPMID"), JS_ComboEx).Text = "1"
                    Dim _Lines As DataTable = _Base.GetField("_dtDetail", _Flags).GetValue(_Screen)
                    For Each _Item As String In {"SLP1", "SLP2"}
                        Dim _Row As DataRow = _Lines.NewRow()
                        _Row("ItemID") = _Item : _Row(If(_Screen.TransID = "SD", "DiscPer", "InvUnit")) = 5D
                        _Lines.Rows.Add(_Row)
                    Next
                    _Base.GetMethod("JS_ActionBar1_SaveClick", _Flags).Invoke(_Screen, {Nothing, EventArgs.Empty})
                    _Base.GetMethod("JS_ActionBar1_PrintClick", _Flags).Invoke(_Screen, {Nothing, EventArgs.Empty})
                    Dim _Printed As DataTable = Data.JS_fReturnDataTable("SELECT DocumentID, ItemID FROM [z" & Common.JS_OutputName & "_SI_rpt" &
                        If(_Screen.TransID = "SD", "SellingDisc", "SellingPrice") & "] ORDER BY iRow", False)
                    Assert.Equal({_Screen.TransID & "-P1 SLP1", _Screen.TransID & "-P1 SLP2"}, _Printed.AsEnumerable().Select(Function(r) r(0) & " " & r(1)).ToArray())
                    ' The list shows its documents' numbers.
                    Assert.True(CType(Member(_Screen, "dgvList"), Windows.Forms.DataGridView).Columns("DocumentID").Visible)
                End Using
            Next
        Finally
            Common.JS_IsDesignMode = True
        End Try
        Dim _Viewers As List(Of Cyvotor.FR.FR_frmFRViewer) = Windows.Forms.Application.OpenForms.OfType(Of Cyvotor.FR.FR_frmFRViewer)().Except(_Before).ToList()
        _Viewers.ForEach(Sub(v) v.Close())
        Assert.Equal({"SD", "SPM", "SPS"}, _Viewers.Select(Function(v) v.FR_Info.ReportID).OrderBy(Function(r) r).ToArray())
    End Sub

    ''' <summary>
    ''' A right click on a quotation's customer in the list opens the object menu (DM, OBJ) with that customer, whose debt
    ''' reports read it as their object, not with the quotation's number.
    ''' </summary>
    <Fact>
    Public Sub SellingQuotation_RightClickOnTheCustomerOpensTheMenuOfThatCustomer()
        Dim _Got As JS_MenuRun = Nothing
        ALL.MenuAll.MenuFRRun = Sub(f) _Got = f
        Try
            Using _Form As New SI_frmSellingQuotation
                Dim _Handle As IntPtr = _Form.Handle
                Dim _dgv As JS_GridX = Member(_Form, "dgvList")
                _dgv.DataSource = Table({"DocumentID", "ObjectID"}, New Object() {"SQ-01", "KH01"})
                _dgv.CurrentCell = _dgv("ObjectID", 0)
                Run(_Form, "dgvList_CellMouseClick", Nothing, New Windows.Forms.DataGridViewCellMouseEventArgs(_dgv.Columns("ObjectID").Index, 0, 0, 0,
                    New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.Right, 1, 0, 0, 0)))
            End Using
        Finally
            ALL.MenuAll.MenuFRRun = Nothing
        End Try
        Assert.Equal("OBJ", _Got.MenuID)
        Assert.Equal("KH01", _Got.EntryID)
    End Sub

    ''' <summary>
    ''' A quantity edit on a plan line whose factor is empty fails, and the next line's quantity edit is still worked out.
    ''' </summary>
    <Fact>
    Public Sub MasterPlan_AFailedQuantityEditLeavesTheNextOneWorkedOut()
        Using _Form As New SI_frmMasterPlan
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Table({"SODRowID", "Factor", "InvUMID", "VolUMID", "IsDiff", "iFLevel", "iFGood", "InvQtyRQ", "InvQtyBA", "VolQtyBA",
                                          "InvQtyPR", "VolQtyPR", "InvQtyMR", "VolQtyMR", "InvQtyOR", "VolQtyOR", "InvQtyRSum", "VolQtyRSum"},
                New Object() {"D1", 2D, "CAI", "CAI", False, 1, 0, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D},
                New Object() {"D2", 2D, "CAI", "CAI", False, 1, 0, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D})
            _dt.Rows(1)("Factor") = DBNull.Value
            Dim _dgv As JS_GridX = Member(_Form, "dgvPlan")
            _dgv.DataSource = _dt
            _dgv.ReadOnly = False
            _dgv.CurrentCell = _dgv("InvQtyBA", 0)
            Dim _Col As Integer = _dgv.Columns("InvQtyBA").Index
            Assert.ThrowsAny(Of Exception)(Sub() Run(_Form, "dgvPlan_CellValueChanged", _dgv, New Windows.Forms.DataGridViewCellEventArgs(_Col, 1)))
            _dt.Rows(0)("InvQtyBA") = 3D
            Run(_Form, "dgvPlan_CellValueChanged", _dgv, New Windows.Forms.DataGridViewCellEventArgs(_Col, 0))
            Assert.Equal(7D, CDec(_dt.Rows(0)("InvQtyMR")))
        End Using
    End Sub

    ''' <summary>
    ''' A delivery schedule (SI_frmScheduleSIDetail) may not start before its order's date, even when it ends after it.
    ''' </summary>
    <Fact>
    Public Sub ScheduleDetail_AScheduleStartingBeforeItsOrderIsRefused()
        Using _Form As New SI_frmScheduleSIDetail
            Dim _Handle As IntPtr = _Form.Handle
            CType(Member(_Form, "cldSODate"), JS_Date).Value = #12/10/2026#
            CType(Member(_Form, "cldDate1"), JS_Date).Value = #12/5/2026#
            CType(Member(_Form, "cldDate2"), JS_Date).Value = #12/20/2026#
            Assert.False(CBool(Run(_Form, "BefSave")))
            CType(Member(_Form, "cldDate1"), JS_Date).Value = #12/10/2026#
            Assert.True(CBool(Run(_Form, "BefSave")))
        End Using
    End Sub

    ''' <summary>
    ''' On a glass order's service line (SI_frmSellingOrderCZS) a VAT typed in the order's currency stays and sets the base VAT.
    ''' </summary>
    <Fact>
    Public Sub SellingOrderService_AVATTypedInTheOrdersCurrencyStays()
        Using _Form As New SI_frmSellingOrderCZS With {.OrglID = "VND", .OrglRate = 1D}
            Dim _Handle As IntPtr = _Form.Handle
            Dim _dt As DataTable = Table({"InvQty", "OrglAmtBefVAT", "BaseAmtBefVAT", "OrglAmtVAT", "BaseAmtVAT", "OrglAmtAftVAT", "BaseAmtAftVAT",
                                          "ComUnit", "ComOrglAmt", "ComBaseAmt"}, New Object() {2D, 100D, 100D, 12D, 10D, 110D, 110D, 0D, 0D, 0D})
            CType(Member(_Form, "dgvDetail"), JS_GridX).DataSource = _dt
            Run(_Form, "VATCalc", "OrglAmtVAT", 0)
            Assert.Equal(12D, CDec(_dt.Rows(0)("OrglAmtVAT")))
            Assert.Equal(12D, CDec(_dt.Rows(0)("BaseAmtVAT")))
            Assert.Equal(112D, CDec(_dt.Rows(0)("BaseAmtAftVAT")))
        End Using
    End Sub

    ''' <summary>
    ''' The orders report (SIY58) with one item picked lists only the orders of that item; the pick never reached the procedure.
    ''' </summary>
    <Fact>
    Public Sub SellingOrderSales_ListsOnlyTheOrdersOfTheItemPicked()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblSellingOrder (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES " &
            "('SOSA', 'SOSA', '2026-12-10', 'SO', 'CN01'), ('SOSB', 'SOSB', '2026-12-11', 'SO', 'CN01'); INSERT INTO SI_tblSellingOrderDetail " &
            "(RowID, MRowID, ItemID, InvQty, iRow) VALUES ('SOSA.1', 'SOSA', 'SOSIA', 2, 1), ('SOSB.1', 'SOSB', 'SOSIB', 3, 1)"))
        Common.JS_IsDesignMode = False
        Try
            Using _Form As SI_rptSellingOrderSales = FATests.Open(Of SI_rptSellingOrderSales)("SIY58")
                Dim _Period As ALL.AP_PeriodDate = Member(_Form, "AP_PeriodDate1")
                _Period.Date1 = #12/1/2026# : _Period.Date2 = #12/31/2026#
                Dim _Item As ALL.CF_ItemList = Member(_Form, "CF_ItemList1")
                _Item.Value = 2 : CType(Member(_Item, "txtID"), JS_TextBox).Text = "SOSIA"
                FATests.Print(_Form)
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        Dim _Orders As DataTable = Data.JS_fReturnDataTable("SELECT SOID FROM [z" & Common.JS_OutputName & "_SI_tmpSellingOrderSales] WHERE SOID LIKE 'SOS%'", False)
        Assert.Equal({"SOSA"}, _Orders.AsEnumerable().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    ''' <summary>
    ''' The sales journal (SIY11) offers the customers in its invoice-customer pick list too, whose code goes to @InvObjectID.
    ''' </summary>
    <Fact>
    Public Sub SellingJournal_InvoiceCustomerListOffersTheCustomers()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblObjectList (ObjectID, ObjectName, IsCustomer) VALUES ('SJK', N'Khách', 1)"))
        DataLoad.WelvotroCache("CFO")
        Common.JS_IsDesignMode = False
        Try
            Using _Form As SI_rptSellingJournal = FATests.Open(Of SI_rptSellingJournal)("SIY11")
                For Each _List As String In {"CF_ObjectList1", "CF_ObjectList3"}
                    Assert.True(CType(Member(Member(_Form, _List), "cmbID"), JS_ComboEx).FindStringExact("SJK") >= 0, _List)
                Next
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    ''' <summary>
    ''' A packing list deleted while another stays in the list is logged under its own number, not the one the list moves to.
    ''' </summary>
    <Fact>
    Public Sub PackingList_DeleteLogsTheNumberOfTheDeletedList()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO SI_tblPackingList (MRowID, PackingNo, PackingDate, BranchID, PeriodID) VALUES " &
            "('PKD1', 'PK-D1', '2026-12-01', 'CN01', '2026/12'), ('PKD2', 'PK-D2', '2026-12-02', 'CN01', '2026/12')"))
        Common.JS_IsDesignMode = False
        Try
            Using _Form As SI_frmPackingList = FATests.Open(Of SI_frmPackingList)("SPI")
                Run(Field(_Form, "_List"), "DataLoad", " WHERE S.MRowID IN ('PKD1', 'PKD2')")
                Run(_Form, "JS_ActionBar1_DeleteClick", Nothing, EventArgs.Empty)
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        Assert.Equal("PK-D1", Data.JS_fReturn1Value("SELECT TOP 1 EntryID FROM UT_tblAuditLog WHERE MenuID = 'SPI' AND ActionID = 'Delete' ORDER BY RowID DESC", False))
    End Sub

End Class
