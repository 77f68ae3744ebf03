Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Cyvotor.PM
Imports Xunit

''' <summary>
''' The quantity rules of 028_CyvotorPM's production grids (PM_Calc), with the units' rounding read from
''' the SQL Server stand-in: a quantity pair kept in step through the line's factor, costs from amounts,
''' and the stock handed out over the lines of an item.
''' </summary>
Public Class PMTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test first points the domain's
    ''' DataDirectory at the fixture's store folder. It also asserts that the connection-string
    ''' routine returns 0 before any step of its own runs.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
    End Sub

    ''' <summary>
    ''' Builds a one-row grid shaped like a production line for the PM_Calc routines, which read and
    ''' write cells by column name. AllowUserToAddRows is off so row 0 is the only row and no empty
    ''' new-row is ever touched. The three cost columns start at 0, so the cost tests see only the
    ''' values they set.
    ''' </summary>
    Private Shared Function Line(ByVal _InvUMID As String, ByVal _VolUMID As String, ByVal _Factor As Decimal, ByVal _IsFixed As Boolean, ByVal _InvQty As Decimal, ByVal _VolQty As Decimal) As DataGridView
        Dim _Grid As New DataGridView With {.AllowUserToAddRows = False}
        For Each _Col As String In New String() {"InvUMID", "VolUMID", "IsFixedFactor", "Factor", "InvQty", "VolQty", "InvCost", "VolCost", "CostAmt"}
            _Grid.Columns.Add(_Col, _Col)
        Next
        ' Values go in by position, so their order must match the column list above: inventory
        ' unit, volume unit, fixed flag, factor, the two quantities, then the three zero costs.
        _Grid.Rows.Add(_InvUMID, _VolUMID, _IsFixed, _Factor, _InvQty, _VolQty, 0D, 0D, 0D)
        Return _Grid
    End Function

    <Fact>
    Public Sub QtyPair_FollowsTheFactorEitherWay()
        ' From the inventory unit: volume = inventory x factor.
        Dim _Grid As DataGridView = Line("BOX", "PCS", 12D, False, 3D, 0D)
        ' The Boolean chooses which quantity was typed. With False the inventory side leads, so 3
        ' boxes at a factor of 12 give 36 pieces.
        PM_Calc.QtyPair(_Grid, "", False, 0)
        Assert.Equal(36D, CDec(_Grid("VolQty", 0).Value))

        ' From the volume unit with a fixed factor: inventory = volume / factor.
        _Grid = Line("BOX", "PCS", 12D, True, 3D, 30D)
        ' Because the factor is fixed it stays at 12 and only the inventory quantity moves: 30 /
        ' 12 = 2.5, overwriting the 3 that was in the row.
        PM_Calc.QtyPair(_Grid, "", True, 0)
        Assert.Equal(2.5D, CDec(_Grid("InvQty", 0).Value))

        ' Both given and the factor free: the factor follows them.
        _Grid = Line("BOX", "PCS", 12D, False, 4D, 30D)
        ' With the factor not fixed the quantities win: 30 pieces over 4 boxes gives 7.5, and both
        ' quantities stay as typed.
        PM_Calc.QtyPair(_Grid, "", True, 0)
        Assert.Equal(7.5D, CDec(_Grid("Factor", 0).Value))

        ' In one unit both quantities are the same and the factor is 1.
        _Grid = Line("PCS", "PCS", 12D, False, 4D, 30D)
        ' Inventory and volume share one unit here, so the typed volume 30 is copied to the
        ' inventory side and the stored factor 12 is replaced by 1.
        PM_Calc.QtyPair(_Grid, "", True, 0)
        Assert.Equal(30D, CDec(_Grid("InvQty", 0).Value))
        Assert.Equal(1D, CDec(_Grid("Factor", 0).Value))
    End Sub

    <Fact>
    Public Sub CostCalc_GivesTheAmountAndTheOtherUnitCost()
        Dim _Grid As DataGridView = Line("BOX", "PCS", 12D, False, 2D, 24D)
        ' Setting the inventory unit cost and naming it as the changed column makes CostCalc
        ' derive the rest. The amount is 60 × 2 boxes = 120, and the volume cost is 120 / 24
        ' pieces = 5.
        _Grid("InvCost", 0).Value = 60D
        PM_Calc.CostCalc(_Grid, "InvCost", 0)
        Assert.Equal(120D, CDec(_Grid("CostAmt", 0).Value))
        Assert.Equal(5D, CDec(_Grid("VolCost", 0).Value))

        ' A new amount gives both unit costs; with no quantity the unit cost is 0.
        _Grid = Line("BOX", "PCS", 12D, False, 0D, 24D)
        ' Naming CostAmt as the changed column makes the amount the source. 48 / 24 pieces gives a
        ' volume cost of 2, while the inventory quantity of 0 gives an inventory cost of 0 rather
        ' than a division by zero.
        _Grid("CostAmt", 0).Value = 48D
        PM_Calc.CostCalc(_Grid, "CostAmt", 0)
        Assert.Equal(2D, CDec(_Grid("VolCost", 0).Value))
        Assert.Equal(0D, CDec(_Grid("InvCost", 0).Value))
    End Sub

    <Fact>
    Public Sub Allocate_ServesTheLinesInOrderUntilTheStockRunsOut()
        ' Each line takes what it asks for while stock lasts: from 10, the first line takes 4 (6
        ' left), the second takes 5 (1 left), and the last gets only 1 of the 3 it asked for.
        Assert.Equal(New Decimal() {4D, 5D, 1D}, PM_Calc.Allocate(10D, New Decimal() {4D, 5D, 3D}))
        ' Stock above the total asked (50 against 12) fills every line in full, and the surplus is
        ' not placed on any line.
        Assert.Equal(New Decimal() {4D, 5D, 3D}, PM_Calc.Allocate(50D, New Decimal() {4D, 5D, 3D}))
        ' No stock gives a zero for each line, and the result keeps one entry per line asked.
        Assert.Equal(New Decimal() {0D, 0D}, PM_Calc.Allocate(0D, New Decimal() {4D, 5D}))
    End Sub
    ''' <summary>
    ''' Builds a table of document lines for SaveTmp. Every table starts with RowID and iRow, and
    ''' the rest come from a comma list. A name with a ':' suffix becomes a Decimal column and a
    ''' bare name a String column, so "FItemID,InvQty:d" gives FItemID as text and InvQty as a
    ''' number.
    ''' </summary>
    Private Shared Function Lines(ByVal _Cols As String, ByVal ParamArray _Rows()() As Object) As DataTable
        Dim _dt As New DataTable
        _dt.Columns.Add("RowID", GetType(String)) : _dt.Columns.Add("iRow", GetType(Integer))
        For Each _Col As String In _Cols.Split(","c)
            Dim _Name() As String = _Col.Split(":"c)
            _dt.Columns.Add(_Name(0), If(_Name.Length > 1, GetType(Decimal), GetType(String)))
        Next
        For Each _Row() As Object In _Rows
            Dim _dr As DataRow = _dt.NewRow
            ' Each row gets a fresh key, which callers read back as the line's RowID, for example
            ' as the PMFRowID a later receipt points at.
            _dr("RowID") = Funs.JS_NewID()
            ' Values fill from column index 2, skipping RowID and iRow, so each row's values
            ' follow the order of the column list; iRow is left empty.
            For c As Integer = 0 To _Row.Length - 1
                _dr(c + 2) = _Row(c)
            Next
            _dt.Rows.Add(_dr)
        Next
        ' AcceptChanges leaves every row Unchanged, as if it had been loaded.
        _dt.AcceptChanges()
        Return _dt
    End Function

    ''' <summary>
    ''' Saves a document header through its _Save procedure. The header's own key, the session its
    ''' lines were staged under with SaveTmp, and ADMIN as creator always come first, followed by
    ''' the caller's pairs; names and values must line up one for one. The True flag is the form
    ''' this file uses for procedure calls, while plain SQL text goes through the False or default
    ''' form.
    ''' </summary>
    Private Shared Sub SaveDoc(ByVal _SP As String, ByVal _MRowID As String, ByVal _SessionID As String, ByVal _Names() As String, ByVal _Values() As Object)
        Dim _N As New List(Of String)({"@MRowID", "@SessionID", "@CreatorID"}) : _N.AddRange(_Names)
        Dim _V As New List(Of Object)({_MRowID, _SessionID, "ADMIN"}) : _V.AddRange(_Values)
        Assert.True(Data.JS_fExecuteNonQuery(_SP, _N.ToArray, _V.ToArray, True))
    End Sub

    <Fact>
    Public Sub Norm_OfAProductListedWithoutOne_IsSavedUnderAKeyOfItsOwn()
        ' TP-K is inserted as a finished good with no norm yet, and VL-K as a material for it.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, IsFGood) VALUES ('TP-K', 'TP-K', 1), ('VL-K', 'VL-K', 0)"))
        Dim _Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim _Norm As String = ""
        ' Design mode is turned off and an admin user set before the form is made. The Finally
        ' below resets design mode even if a step throws, because these settings are shared by
        ' every test.
        Common.JS_IsDesignMode = False : Common.JS_UserID = "ADMIN" : Common.JS_IsAdmin = True
        Try
            ' Asserting Allow first makes a rights failure show up here rather than inside the
            ' save.
            Dim _Allow As New JS_MenuAllow("PN")
            Assert.True(_Allow.Allow())
            Using _Form As New PM_frmProductionNorm With {.MenuAllow = _Allow}
                ' DoEvents lets the form's load handling run before its private fields are read.
                _Form.Show() : Application.DoEvents()
                ' _Field reads a private field of the form, and _Press calls a handler by name
                ' with the form as sender, as a click would.
                Dim _Field = Function(_Name As String) GetType(PM_frmProductionNorm).GetField(_Name, _Flags).GetValue(_Form)
                Dim _Press = Sub(_Handler As String) GetType(PM_frmProductionNorm).GetMethod(_Handler, _Flags).Invoke(_Form, {_Form, EventArgs.Empty})
                ' Moves the list's BindingSource to TP-K's row, found in the private _dtList by
                ' FItemID.
                CType(GetType(PM_frmProductionNorm).GetProperty("bds", _Flags).GetValue(_Form), BindingSource).Position = Data.JS_fFindInTable(CType(_Field("_dtList"), DataTable), "FItemID", "TP-K")
                ' Its detail page opened, as a double click on the row opens it.
                Dim _Tabs As Object = GetType(PM_frmProductionNorm).GetProperty("sptList", _Flags).GetValue(_Form)
                ' Setting page 0 and then page 1 guarantees a change of page even if page 1 was
                ' already selected, so the detail page's loading runs.
                _Tabs.SelectedTabIndex = 0 : _Tabs.SelectedTabIndex = 1
                ' Edit, then one material line of 2 VL-K added to the private material table, then
                ' Save: the same order of steps a user takes.
                _Press("JS_ActionBar1_EditClick")
                _Form.Controls.Find("txtMemoVN", True)(0).Text = "TP-K"
                Dim _M As DataTable = _Field("_dtMaterial")
                Subs.JS_sDataAddRow(_M)
                _M.Rows(0)("MItemID") = "VL-K" : _M.Rows(0)("InvQty") = 2D
                _Press("JS_ActionBar1_SaveClick")
                ' The key is read from the list's own row after the save, so the assertions below
                ' compare what the screen holds with what the database holds.
                _Norm = CStr(CType(_Field("_dtList"), DataTable).Select("FItemID = 'TP-K'")(0)("MRowID"))
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        ' The list's row keeps the key the norm was saved under.
        Assert.NotEqual("", _Norm)
        Assert.Equal(_Norm, CStr(Data.JS_fReturn1Value("SELECT MRowID FROM PM_tblProductionNorm WHERE FItemID = 'TP-K'", False)))
        Assert.Equal(1, Data.JS_fReturnDataTable("PM_spProductionNormMaterial_Load", {"@MRowID"}, {_Norm}, True).Rows.Count)
    End Sub

    <Fact>
    Public Sub ProductionOrder_TakesItsMaterialsFromTheNormAndKeepsItsLines()
        ' The norm's material lines are staged under a session and then saved with the header
        ' under that same session, with a Factor1 of 2.
        Dim _Norm As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        Assert.True(PM_Calc.SaveTmp(Lines("MItemID,InvQty:d", New Object() {"NVL-A", 4D}, New Object() {"NVL-B", 1D}), "PM_spProductionNormMaterialTmp_Save", New String() {"MItemID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionNorm_Save", _Norm, _Sess, New String() {"@FItemID", "@Factor1"}, New Object() {"TP-N1", 2D})

        Dim _Order As String = Funs.JS_NewID()
        _Sess = Funs.JS_NewID()
        ' Only NVL-A gets a row in the item list, with store K-A, so the calculation has a store
        ' to take for A alone.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName, StoreID) VALUES ('NVL-A', 'NVL-A', 'K-A')"))
        ' The order's product line of 10 TP-N1 is staged under a new session, which
        ' PM_spProductionOrderM_Calc reads to derive the materials.
        Assert.True(PM_Calc.SaveTmp(Lines("FItemID,InvQty:d", New Object() {"TP-N1", 10D}), "PM_spProductionOrderFTmp_Save", New String() {"FItemID", "InvQty"}, _Sess))
        ' Per two products the norm takes 4 of A and 1 of B: ten products take 20 and 5, A from its own store.
        Dim _M As DataTable = Data.JS_fReturnDataTable("PM_spProductionOrderM_Calc", New String() {"@SessionID"}, New Object() {_Sess}, True)
        ' Rows come back with A before B, so row 0 is the line carrying K-A.
        Assert.Equal(New Decimal() {20D, 5D}, _M.AsEnumerable().Select(Function(r) CDec(r("InvQty"))).ToArray())
        Assert.Equal("K-A", _M.Rows(0)("StoreID"))
        ' The calculated table is staged as the order's material lines under the same session as
        ' its product line, so the order's save takes both.
        Assert.True(PM_Calc.SaveTmp(_M, "PM_spProductionOrderMTmp_Save", New String() {"PMFRowID", "MItemID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionOrder_Save", _Order, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"LSX-T1", Today, "PM", "CN01"})
        ' One product line and the two material lines belong to the saved order.
        Assert.Equal(1, Data.JS_fReturnDataTable("PM_spProductionOrderF_Load", New String() {"@MRowID"}, New Object() {_Order}, True).Rows.Count)
        Assert.Equal(2, Data.JS_fReturnDataTable("PM_spProductionOrderM_Load", New String() {"@MRowID"}, New Object() {_Order}, True).Rows.Count)

        ' A deleted order leaves no lines.
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionOrder_Del", New String() {"@MRowID"}, New Object() {_Order}, True))
        Assert.Equal(0, Data.JS_fReturnDataTable("PM_spProductionOrderM_Load", New String() {"@MRowID"}, New Object() {_Order}, True).Rows.Count)
    End Sub

    <Fact>
    Public Sub FinishedGoods_UseNoMoreMaterialThanWasIssuedAndTheReportSumsTheReceipts()
        ' The order's product line of 10 TP-F2 is kept in _F. Its RowID is the order line each
        ' receipt below points at as PMFRowID.
        Dim _Order As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        Dim _F As DataTable = Lines("FItemID,InvQty:d", New Object() {"TP-F2", 10D})
        Assert.True(PM_Calc.SaveTmp(_F, "PM_spProductionOrderFTmp_Save", New String() {"FItemID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionOrder_Save", _Order, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"LSX-T2", Today, "PM", "CN01"})
        Dim _PMF As String = CStr(_F.Rows(0)("RowID"))

        ' Five products use 6 of a material of which only 4 were issued to the order.
        Dim _PF As String = Funs.JS_NewID()
        _Sess = Funs.JS_NewID()
        ' The receipt's product line of 5 and its material use of 6 NVL-C are staged under the
        ' receipt's session, both pointing back at the order through PMMRowID.
        Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,PMFRowID,FItemID,InvQty:d", New Object() {_Order, _PMF, "TP-F2", 5D}), "PM_spProductionFinishedFTmp_Save", New String() {"PMMRowID", "PMFRowID", "FItemID", "InvQty"}, _Sess))
        Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,MItemID,InvQty:d", New Object() {_Order, "NVL-C", 6D}), "PM_spProductionFinishedMTmp_Save", New String() {"PMMRowID", "MItemID", "InvQty"}, _Sess))
        ' The issue gets a session of its own so its lines do not mix with the receipt's staged
        ' lines. It issues 4 NVL-C from K-T2 against the order.
        Dim _ME As String = Funs.JS_NewID(), _MESess As String = Funs.JS_NewID()
        Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,ItemID,StoreID,InvQty:d", New Object() {_Order, "NVL-C", "K-T2", 4D}), "PM_spProductionMExportDetailTmp_Save", New String() {"PMMRowID", "ItemID", "StoreID", "InvQty"}, _MESess))
        SaveDoc("PM_spProductionMExport_Save", _ME, _MESess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"PX-T2", Today, "ME", "CN01"})
        ' Both checks take the unsaved receipt key and its session. The material check returns
        ' NVL-C because 6 used exceeds 4 issued, while the product check returns nothing because 5
        ' of the 10 ordered is within the order.
        Dim _Over As DataTable = Data.JS_fReturnDataTable("PM_spProductionFinishedM_OverME", New String() {"@MRowID", "@SessionID"}, New Object() {_PF, _Sess}, True)
        Assert.Equal("NVL-C", CStr(_Over.Rows.Cast(Of DataRow).Single()("ItemID")))
        Assert.Equal(0, Data.JS_fReturnDataTable("PM_spProductionFinishedF_OverPM", New String() {"@MRowID", "@SessionID"}, New Object() {_PF, _Sess}, True).Rows.Count)
        ' The receipt is saved despite the material overrun, which the checks only report.
        SaveDoc("PM_spProductionFinished_Save", _PF, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"PF-T2a", Today, "PF", "CN01"})

        ' A second receipt of 4: 9 of the 10 received, 1 left; the report has both receipts.
        Dim _PF2 As String = Funs.JS_NewID()
        _Sess = Funs.JS_NewID()
        ' The second receipt of 4 carries StoreID K-T2 and the first had none, which is why only
        ' these 4 appear among K-T2's moves below.
        Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,PMFRowID,FItemID,StoreID,InvQty:d", New Object() {_Order, _PMF, "TP-F2", "K-T2", 4D}), "PM_spProductionFinishedFTmp_Save", New String() {"PMMRowID", "PMFRowID", "FItemID", "StoreID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionFinished_Save", _PF2, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"PF-T2b", Today, "PF", "CN01"})
        ' The report writes its rows to a table named from @OutputName, read back as
        ' zPMT_PM_tmpProductionBalance: 5 + 4 = 9 received and 10 − 9 = 1 left.
        Assert.True(Data.JS_fExecuteNonQuery("PM_rptProductionBalance", New String() {"@Date1", "@Date2", "@PMID", "@OutputName"}, New Object() {Today, Today, "LSX-T2", "PMT"}, True))
        Dim _Bal As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zPMT_PM_tmpProductionBalance]", False).Rows(0)
        Assert.Equal(9D, CDec(_Bal("InvQtyPF")))
        Assert.Equal(1D, CDec(_Bal("InvQtyBal")))

        ' The pick list of receipts offers what is left of the order line; the screens' '%' filters take every receipt;
        ' the issue took the material out of the store and the receipt put the product in.
        Assert.Equal(1D, CDec(Data.JS_fReturnDataTable("PM_spProductionOrderF_Load", New String() {"@MRowID", "@TransID"}, New Object() {_Order, ""}, True).Rows(0)("InvQtyRM")))
        Assert.True(Data.JS_fExecuteNonQuery("PM_rptProductionReportF", New String() {"@Date1", "@Date2", "@ObjectID", "@PMID", "@ItemID", "@OutputName"}, New Object() {Today, Today, "", "%", "TP-F2", "PMT"}, True))
        ' With the order filter '%', both receipts are summed: 5 + 4 = 9.
        Assert.Equal(9D, Data.JS_fReturnDataTable("SELECT * FROM [zPMT_PM_tmpProductionReportF]", False).AsEnumerable().Sum(Function(r) CDec(r("InvQty"))))
        ' Ordered by ItemID, NVL-C comes first with the −4 issued, then TP-F2 with the +4 received
        ' into K-T2.
        Dim _Moves As DataTable = Data.JS_fReturnDataTable("SELECT ItemID, SUM(InvQty) AS Qty FROM IV_vwInventoryMove WHERE StoreID = 'K-T2' GROUP BY ItemID ORDER BY ItemID", False)
        Assert.Equal(New Decimal() {-4D, 4D}, _Moves.AsEnumerable().Select(Function(r) CDec(r("Qty"))).ToArray())
    End Sub

    <Fact>
    Public Sub FinishedGoods_CalculatedMaterialsComeWithNoStoreOfTheOrderAndAreSavedFromAProductionStore()
        Dim _Order As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        Dim _F As DataTable = Lines("FItemID,InvQty:d", New Object() {"TP-P3", 10D})
        Assert.True(PM_Calc.SaveTmp(_F, "PM_spProductionOrderFTmp_Save", New String() {"FItemID", "InvQty"}, _Sess))
        ' The order line of 10 TP-P3 has a material line of 20 NVL-P3 from K-P3, so each product
        ' uses 2.
        Assert.True(PM_Calc.SaveTmp(Lines("PMFRowID,MItemID,StoreID,InvQty:d", New Object() {_F.Rows(0)("RowID"), "NVL-P3", "K-P3", 20D}), "PM_spProductionOrderMTmp_Save", New String() {"PMFRowID", "MItemID", "StoreID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionOrder_Save", _Order, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"LSX-T3", Today, "PM", "CN01"})

        ' Five of the ten products use 10 of the material, to be used from a production store: not the order's K-P3.
        Dim _PF As String = Funs.JS_NewID()
        _Sess = Funs.JS_NewID()
        Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,PMFRowID,FItemID,InvQty:d", New Object() {_Order, _F.Rows(0)("RowID"), "TP-P3", 5D}), "PM_spProductionFinishedFTmp_Save", New String() {"PMMRowID", "PMFRowID", "FItemID", "InvQty"}, _Sess))
        ' The calculation reads the staged receipt of 5 and scales the order's material: 20 × 5 /
        ' 10 = 10. StoreID comes back empty instead of the order's K-P3.
        Dim _M As DataTable = Data.JS_fReturnDataTable("PM_spProductionFinishedM_Calc", New String() {"@MRowID", "@SessionID"}, New Object() {_PF, _Sess}, True)
        ' Each row is formatted as item, whole quantity and quoted store, so an empty store shows
        ' as ''.
        Assert.Equal("NVL-P3 10 ''", String.Join(";", _M.AsEnumerable().Select(Function(r) String.Format("{0} {1:0} '{2}'", r("MItemID"), r("InvQty"), r("StoreID")))))
        ' The store is filled in as a user would before saving, and PMFRowID and StoreID are
        ' staged along with the other columns.
        _M.Rows(0)("StoreID") = "K-P2"
        Assert.True(PM_Calc.SaveTmp(_M, "PM_spProductionFinishedMTmp_Save", New String() {"PMMRowID", "PMFRowID", "MItemID", "StoreID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionFinished_Save", _PF, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"PF-T3", Today, "PF", "CN01"})
        ' The saved material line keeps the store chosen on the receipt, not the order's.
        Assert.Equal("K-P2", CStr(Data.JS_fReturn1Value("SELECT StoreID FROM PM_tblProductionFinishedM WHERE MRowID = '" & _PF & "' AND MItemID = 'NVL-P3'", False)))
    End Sub

    <Fact>
    Public Sub FinishedGoods_MaterialLeftWithoutAStoreIsMarkedAndTheReceiptSavedWithTheItemsStockAccount()
        ' Sets up a vendor and two stores, plus a receipt profile with accounts 154S and 621S and
        ' store K-S. It also adds a product, a material whose item stock account is 152S, and an
        ' order of 10 TP-S using 20 NVL-S, all 20 issued.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblObjectList (ObjectID, ObjectName, IsVendor) VALUES ('PX-S', 'PX-S', 1); " &
            "INSERT INTO CF_tblStoreList (StoreID, StoreName, iStore) VALUES ('K-S', 'K-S', 0), ('KSX-S', 'KSX-S', 2); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, AcctID1, AcctID2, StoreID1) VALUES ('PF-S', 'PF-S', 'PF', '154S', '621S', 'K-S'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, IsFGood) VALUES ('TP-S', 'TP-S', 'C', 'C', 1), ('NVL-S', 'NVL-S', 'K', 'K', 0); " &
            "UPDATE CF_tblItemList SET InvAcctID = '152S' WHERE ItemID = 'NVL-S'; " &
            "INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID, ObjectID) VALUES ('PM-S', 'LSX-S', 'PM', 'PX-S'); " &
            "INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty, VolQty) VALUES ('PMF-S', 'PM-S', 'TP-S', 10, 10); " &
            "INSERT INTO PM_tblProductionOrderM (RowID, MRowID, PMFRowID, MItemID, InvQty, iRow) VALUES ('PMM-S', 'PM-S', 'PMF-S', 'NVL-S', 20, 1); " &
            "INSERT INTO PM_tblProductionMExportDetail (RowID, MRowID, PMMRowID, ItemID, InvQty) VALUES ('ME-S', 'ME-S', 'PM-S', 'NVL-S', 20)"))
        Try
            ' The receipt form is opened through the OMTests helper with profile PF-S, vendor PX-S
            ' and a memo filled in.
            Using _Form As PM_frmProductionFinished = OMTests.NewDoc(Of PM_frmProductionFinished)("PF", "cmbProfileID", "PF-S", "cmbObjectID", "PX-S", "txtMemoVN", "Nhập TP-S")
                ' 9.Tìm LSX: 4 of the 10 picked, taken on as its Chọn hands them to the receipt.
                Dim _Pick As String = Funs.JS_NewID()
                ' Stages 4 of the order line PMF-S under a pick session.
                Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionOrderFTmp_Save", New String() {"@SRowID", "@FItemID", "@InvQty", "@VolQty", "@SessionID"}, New Object() {"PMF-S", "TP-S", 4D, 4D, _Pick}, True))
                ' The picked lines are merged into the form's private product table.
                ' MissingSchemaAction.Ignore drops any column that table lacks.
                CType(GetType(PM_frmProductionFinished).GetField("_dtF", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_Form), DataTable).Merge(
                    Data.JS_fReturnDataTable("PM_spProductionFinishedF_PM", New String() {"@SessionID"}, New Object() {_Pick}, True), True, MissingSchemaAction.Ignore)
                ' LoadDetailF and ProfileLines run after the merge so they act on the picked line.
                FATests.Press(_Form, "LoadDetailF") : FATests.Press(_Form, "ProfileLines")
                ' 8.Tính NVL: 8 of the material, with its item's stock account and, the profile having no Kho 2, no store.
                Assert.Equal("", OMTests.Boxes(Sub() FATests.Press(_Form, "btnCalcM_Click")))
                Dim _M As DataGridView = OMTests.Grid(_Form, "dgvM")
                ' Taking 4 of 10 products uses 20 × 4 / 10 = 8 NVL-S. 152S is the item's stock
                ' account, 621S matches the profile's AcctID2, and the store is empty.
                Assert.Equal("NVL-S 8 152S 621S ''", String.Format("{0} {1:0} {2} {3} '{4}'", _M.Item("MItemID", 0).Value, _M.Item("InvQty", 0).Value, _M.Item("InvAcctID", 0).Value, _M.Item("OffAcctID", 0).Value, _M.Item("StoreID", 0).Value))
                ' Lưu from the products: the materials' page is shown with the store marked, and nothing is saved.
                Dim _Pages As Object = GetType(PM_frmProductionFinished).GetProperty("sptDetail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(_Form)
                ' Index 1 is the materials page the save must move to. The count by vendor PX-S
                ' stands for the receipt header not being written.
                _Pages.SelectedTabIndex = 0
                Assert.Equal("", OMTests.Boxes(Sub() FATests.Press(_Form, "JS_ActionBar1_SaveClick")))
                Assert.Equal(1, CInt(_Pages.SelectedTabIndex))
                Assert.NotEqual("", _M.Item("StoreID", 0).ErrorText)
                Assert.Equal(0, CInt(Data.JS_fReturn1Value("SELECT COUNT(*) FROM PM_tblProductionFinished WHERE ObjectID = 'PX-S'", False)))
                ' Once KSX-S is chosen, the same save goes through.
                _M.Item("StoreID", 0).Value = "KSX-S"
                Assert.Equal("", OMTests.Boxes(Sub() FATests.Press(_Form, "JS_ActionBar1_SaveClick")))
            End Using
        Finally
            ' Design mode is set back even if a step throws, so the setting does not carry into
            ' other tests.
            Common.JS_IsDesignMode = True
        End Try
        ' The saved material line has the chosen store, the item's stock account and the 8
        ' calculated.
        Assert.Equal("NVL-S KSX-S 152S 8", String.Join(";", Data.JS_fReturnDataTable("SELECT M.MItemID, M.StoreID, M.InvAcctID, M.InvQty FROM PM_tblProductionFinished H " &
            "INNER JOIN PM_tblProductionFinishedM M ON M.MRowID = H.MRowID WHERE H.ObjectID = 'PX-S'", False).AsEnumerable().Select(Function(r) String.Format("{0} {1} {2} {3:0}", r(0), r(1), r(2), r(3)))))
    End Sub

    ''' <summary>Saves a production order of one product line and returns the line's table (its RowID is the order line).</summary>
    Private Shared Function Order(ByVal _Order As String, ByVal _DocumentID As String, ByVal _FItemID As String, ByVal _InvQty As Decimal) As DataTable
        ' The product line is staged with an InvUnit of 50, which the comparison test reads back
        ' and which gives 6 × 50 = 300 there.
        Dim _Sess As String = Funs.JS_NewID()
        Dim _F As DataTable = Lines("FItemID,InvQty:d,InvUnit:d", New Object() {_FItemID, _InvQty, 50D})
        Assert.True(PM_Calc.SaveTmp(_F, "PM_spProductionOrderFTmp_Save", New String() {"FItemID", "InvQty", "InvUnit"}, _Sess))
        SaveDoc("PM_spProductionOrder_Save", _Order, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {_DocumentID, Today, "PM", "CN01"})
        Return _F
    End Function

    ''' <summary>The documents a voucher print takes, listed under a session as the screens' print does (AP_DocumentList).</summary>
    Private Shared Function Listed(ByVal ParamArray _MRowIDs() As String) As String
        ' Design mode is turned off and the user set while the list is built, and the Finally
        ' restores design mode whatever happens.
        Common.JS_IsDesignMode = False : Common.JS_UserID = "ADMIN"
        Try
            ' Each key is added under one fresh session. That session, returned once saved, is
            ' what a print procedure takes as @SessionID.
            Dim _List As New ALL.AP_DocumentList With {.SessionID = Funs.JS_NewID()}
            For Each _MRowID As String In _MRowIDs
                _List.RowAdd(_MRowID)
            Next
            Assert.True(_List.Save())
            Return _List.SessionID
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Function

    <Fact>
    Public Sub Comparison_StagesTheCalculatedLinesAsTheScreenTypesThemAndPrintsThem()
        Dim _Order As String = Funs.JS_NewID()
        ' An order of 10 TP-C3, against whose line a receipt of 6 is then saved.
        Dim _PMF As String = CStr(Order(_Order, "LSX-T3", "TP-C3", 10D).Rows(0)("RowID"))
        Dim _PF As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,PMFRowID,FItemID,InvQty:d", New Object() {_Order, _PMF, "TP-C3", 6D}), "PM_spProductionFinishedFTmp_Save", New String() {"PMMRowID", "PMFRowID", "FItemID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionFinished_Save", _PF, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"PF-T3", Today, "PF", "CN01"})

        ' The calculation gives what was received at the order's price, its size a number as the screen stages it (SqlDbType.Int).
        Dim _PC As String = Funs.JS_NewID()
        ' The comparison's calculation, keyed by its new MRowID and the order, over today's
        ' receipts.
        Dim _D As DataTable = Data.JS_fReturnDataTable("PM_spProductionComparedDetail_Calc", New String() {"@MRowID", "@PMMRowID", "@Date1", "@Date2"}, New Object() {_PC, _Order, Today, Today}, True)
        ' ItemSize must come back as Integer because it is staged below with the other columns.
        Assert.Equal(GetType(Integer), _D.Columns("ItemSize").DataType)
        Assert.Equal(6D, CDec(_D.Rows(0)("InvQty")))
        ' 300 is the amount a user would type for 6 received at 50 each.
        _D.Rows(0)("BaseAmtBefVAT") = 300D
        _Sess = Funs.JS_NewID()
        Assert.True(PM_Calc.SaveTmp(_D, "PM_spProductionComparedDetailTmp_Save", New String() {"PMMRowID", "ItemID", "ItemSize", "InvQty", "InvUnit", "BaseAmtBefVAT"}, _Sess))
        SaveDoc("PM_spProductionCompared_Save", _PC, _Sess, New String() {"@DocumentID", "@DocumentDate", "@PMMRowID", "@TransID", "@BranchID"}, New Object() {"QT-T3", Today, _Order, "PC", "CN01"})

        ' The print takes the session Listed saves for the comparison and writes one row to
        ' zPMT_CZ_tmpProductionPC.
        Assert.True(Data.JS_fExecuteNonQuery("CZ_rptProductionPC", New String() {"@SessionID", "@OutputName"}, New Object() {Listed(_PC), "PMT"}, True))
        Dim _Print As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zPMT_CZ_tmpProductionPC]", False).Rows.Cast(Of DataRow).Single()
        Assert.Equal("LSX-T3", CStr(_Print("PMID")))
        ' The printed line carries the staged quantity and amount and the order's unit value of
        ' 50.
        Assert.Equal(New Decimal() {6D, 50D, 300D}, New Decimal() {CDec(_Print("InvQty")), CDec(_Print("InvUnit")), CDec(_Print("BaseAmtBefVAT"))})
    End Sub

    <Fact>
    Public Sub IssuesAndReturns_LeaveTheBalanceToReturnAndThePrintsListThem()
        Dim _Order As String = Funs.JS_NewID()
        ' Order saves the order with its product line. The same order is then saved again under
        ' the same key with a material line of 5 NVL-D, whose RowID the issue and return point at
        ' as PMDRowID.
        Order(_Order, "LSX-T4", "TP-C4", 2D)
        Dim _Sess As String = Funs.JS_NewID()
        Dim _M As DataTable = Lines("MItemID,InvQty:d", New Object() {"NVL-D", 5D})
        Assert.True(PM_Calc.SaveTmp(_M, "PM_spProductionOrderMTmp_Save", New String() {"MItemID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionOrder_Save", _Order, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"LSX-T4", Today, "PM", "CN01"})
        Dim _PMD As String = CStr(_M.Rows(0)("RowID"))

        ' 4 issued and 1 returned: 3 can still come back, 2 are left to issue.
        Dim _ME As String = Funs.JS_NewID(), _MI As String = Funs.JS_NewID()
        ' Each entry holds a procedure prefix, a document key, a quantity and a TransID. The
        ' staging and save procedure names are built from the prefix, so the issue of 4 and the
        ' return of 1 go through the same steps.
        For Each _Doc As String() In New String()() {New String() {"PM_spProductionMExport", _ME, "4", "ME"}, New String() {"PM_spProductionMImport", _MI, "1", "MI"}}
            _Sess = Funs.JS_NewID()
            Assert.True(PM_Calc.SaveTmp(Lines("PMMRowID,PMDRowID,ItemID,StoreID,InvQty:d", New Object() {_Order, _PMD, "NVL-D", "K-T4", CDec(_Doc(2))}), _Doc(0) & "DetailTmp_Save", New String() {"PMMRowID", "PMDRowID", "ItemID", "StoreID", "InvQty"}, _Sess))
            SaveDoc(_Doc(0) & "_Save", _Doc(1), _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {_Doc(3) & "-T4", Today, _Doc(3), "CN01"})
        Next
        ' With @IsBal 1 the material line carries its balances: 4 − 1 = 3 that can still come
        ' back, and 5 − 4 + 1 = 2 left to issue.
        Dim _Bal As DataRow = Data.JS_fReturnDataTable("PM_spProductionOrderM_Load", New String() {"@MRowID", "@IsBal"}, New Object() {_Order, 1}, True).Rows(0)
        Assert.Equal(New Decimal() {3D, 2D}, New Decimal() {CDec(_Bal("InvQtyBA")), CDec(_Bal("InvQtyRM"))})

        ' The voucher print of both: the issue leaves its store, the return comes back into it.
        Assert.True(Data.JS_fExecuteNonQuery("CZ_rptTransferItem", New String() {"@SessionID", "@OutputName"}, New Object() {Listed(_ME, _MI), "PMT"}, True))
        ' Ordering by DocumentID puts ME-T4 before MI-T4.
        Dim _Print As DataTable = Data.JS_fReturnDataTable("SELECT DocumentID, StoreID1, StoreID2, InvQty FROM [zPMT_CZ_tmpTransferItem] ORDER BY DocumentID", False)
        ' An empty store prints as nothing between two spaces: the issue has K-T4 only as
        ' StoreID1, the return only as StoreID2.
        Assert.Equal("ME-T4 K-T4  4|MI-T4  K-T4 1", String.Join("|", _Print.AsEnumerable().Select(Function(r) String.Format("{0} {1} {2} {3:0}", r(0), Funs.JS_fIsNull(r(1), ""), Funs.JS_fIsNull(r(2), ""), r(3)))))
    End Sub

    <Fact>
    Public Sub PlanPrint_IsReadBackFromTempdbWhereItsProcedureWritesIt()
        Dim _Plan As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        ' A plan of two products, 20 TP-P5 and 8 TP-Q5, staged and saved like the other documents.
        Assert.True(PM_Calc.SaveTmp(Lines("FItemID,InvQty:d", New Object() {"TP-P5", 20D}, New Object() {"TP-Q5", 8D}), "PM_spProductionPlanFTmp_Save", New String() {"FItemID", "InvQty"}, _Sess))
        SaveDoc("PM_spProductionPlan_Save", _Plan, _Sess, New String() {"@DocumentID", "@DocumentDate", "@TransID", "@BranchID"}, New Object() {"KH-T5", Today, "PP", "CN01"})
        Assert.True(Data.JS_fExecuteNonQuery("CZ_rptProductionPlan", New String() {"@PPMRowID", "@OutputName"}, New Object() {_Plan, "PMT"}, True))
        ' CZ_frmProductionPP reads its lines as [tempdb]..[z<OutputName>_CZ_tmpProductionPlan1].
        Dim _Lines As DataTable = Data.JS_fReturnDataTable("SELECT FItemID, InvQty FROM [tempdb]..[zPMT_CZ_tmpProductionPlan1] ORDER BY iRow", False)
        Assert.Equal(New Decimal() {20D, 8D}, _Lines.AsEnumerable().Select(Function(r) CDec(r("InvQty"))).ToArray())
    End Sub

    ''' <summary>A form's grid given plain columns and one row, as its screen's lines are, for its private calculations.</summary>
    Private Shared Function Row(ByVal _Grid As DataGridView, ByVal _Cols As String, ByVal ParamArray _Values() As Object) As DataGridView
        ' Builds a DataTable whose column types come from the values at the same position, so each
        ' value both types and fills its column. The number of values must equal the number of
        ' names.
        Dim _dt As New DataTable
        For Each _Col As String In _Cols.Split(","c)
            _dt.Columns.Add(_Col, _Values(_dt.Columns.Count).GetType())
            ' Each grid column is bound by DataPropertyName to the same-named table column, so a
            ' form's code that reads cells by name finds them.
            _Grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = _Col, .DataPropertyName = _Col})
        Next
        _dt.Rows.Add(_Values)
        ' AutoGenerateColumns off keeps the grid to these columns once the table is bound, and
        ' AllowUserToAddRows off leaves row 0 the only row.
        _Grid.AutoGenerateColumns = False : _Grid.AllowUserToAddRows = False
        _Grid.DataSource = _dt
        Return _Grid
    End Function

    <Fact>
    Public Sub MaterialPlan_VolumeOfAFreeLineWithNoFactorLeavesItsInventoryAtZero()
        Using _Form As New PM_frmProductionMaterial
            Dim _M As DataGridView = Row(OMTests.Grid(_Form, "dgvM"), "InvUMID,VolUMID,IsFixedFactor,Factor,InvQtyDM,VolQtyDM,InvQtyBA,VolQtyBA,InvQty,VolQty",
                                         "BOX", "PCS", False, 0D, 0D, 12D, 0D, 0D, 0D, 0D)
            ' QtyCalcM is told the changed column was VolQtyDM at row 0. With a free factor of 0
            ' the inventory side is not divided out and stays 0, and VolQty becomes VolQtyDM −
            ' VolQtyBA = 12 − 0 = 12.
            GetType(PM_frmProductionMaterial).GetMethod("QtyCalcM", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {"VolQtyDM", 0})
            Assert.Equal(New Decimal() {0D, 0D, 12D}, New Decimal() {CDec(_M("InvQtyDM", 0).Value), CDec(_M("InvQtyBA", 0).Value), CDec(_M("VolQty", 0).Value)})
        End Using
    End Sub

    <Fact>
    Public Sub MaterialPlan_VolumeOfAFreeLineGivesItsFactorToTheBalanceToo()
        Using _Form As New PM_frmProductionMaterial
            ' 10 boxes now 30 pieces: the factor becomes 3, and the 4 boxes on hand (8 pieces at the old 2) 12 pieces.
            Dim _M As DataGridView = Row(OMTests.Grid(_Form, "dgvM"), "InvUMID,VolUMID,IsFixedFactor,Factor,InvQtyDM,VolQtyDM,InvQtyBA,VolQtyBA,InvQty,VolQty",
                                         "BOX", "PCS", False, 2D, 10D, 30D, 4D, 8D, 0D, 0D)
            ' The line's remaining volume follows as 30 − 12 = 18 pieces.
            GetType(PM_frmProductionMaterial).GetMethod("QtyCalcM", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {"VolQtyDM", 0})
            Assert.Equal(New Decimal() {3D, 12D, 18D}, New Decimal() {CDec(_M("Factor", 0).Value), CDec(_M("VolQtyBA", 0).Value), CDec(_M("VolQty", 0).Value)})
        End Using
    End Sub

    <Fact>
    Public Sub NormEdit_NewFactorOfAMaterialGivesItsVolume()
        Using _Form As New PM_frmProductionNormEdit
            Dim _D As DataGridView = Row(OMTests.Grid(_Form, "dgvDetail"), "FItemID,InvUMID,VolUMID,InvQty,Factor,VolQty", "TP-E", "BOX", "PCS", 4D, 2.5D, 0D)
            ' The changed column is Factor, so the volume is recomputed from the inventory side: 4
            ' × 2.5 = 10.
            GetType(PM_frmProductionNormEdit).GetMethod("QtyCalcM", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {"Factor", 0})
            Assert.Equal(10D, CDec(_D("VolQty", 0).Value))
        End Using
    End Sub

End Class
