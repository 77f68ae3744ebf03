Imports System.Windows.Forms
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.OM
Imports Xunit

''' <summary>
''' 024_CyvotorOM against the SQL Server stand-in: the processing price a line takes (OMPrice) from the price
''' lists saved, and the materials a processor holds after an issue and a receipt that used some of them; through
''' their screens, an order of products taken by quick entry saved, and a return of its received goods.
''' </summary>
Public Class OMTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance for each test while the fixture, and so the database, is shared,
    ''' so each test points the data directory at the fixture's store.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        ' JS_sConnectString must return 0 before any query in these tests can run.
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
    End Sub

    ''' <summary>
    ''' Saves one document with a single line through a pair of stored procedures named from _SP:
    ''' first the detail line is staged under a new session, then the header is saved with that same
    ''' session.
    ''' </summary>
    Private Shared Sub SaveEntry(ByVal _SP As String, ByVal _TransID As String, ByVal _ObjectID As String, ByVal _Date As Date, ByVal _Line() As String, ByVal _Values() As Object)
        Dim _Sess As String = Funs.JS_NewID()
        ' Parameter names and values are paired by position, so _Line and _Values must have the
        ' same length and order; @SessionID leads both lists.
        Dim _N As New List(Of String)({"@SessionID"}) : _N.AddRange(_Line)
        Dim _V As New List(Of Object)({_Sess}) : _V.AddRange(_Values)
        ' The staging has to come first, since the header save takes its lines from the rows
        ' staged under the session.
        Assert.True(Data.JS_fExecuteNonQuery(_SP & "DetailTmp_Save", _N.ToArray, _V.ToArray, True))
        ' The header gets a fresh MRowID, a DocumentID of the TransID followed by six characters
        ' of a new ID, branch CN01 and creator ADMIN.
        Assert.True(Data.JS_fExecuteNonQuery(_SP & "_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@BranchID", "@TransID", "@CreatorID", "@SessionID"},
                                             New Object() {Funs.JS_NewID(), _TransID & Funs.JS_NewID().Substring(0, 6), _Date, _ObjectID, "CN01", _TransID, "ADMIN", _Sess}, True))
    End Sub

    <Fact>
    Public Sub Comparison_TakesTheNumberAfterTheLastSavedOne()
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
        ' For TransID OC dated 5 November 2026, CreateID gives OC2611-00001: the TransID, then the
        ' year and month as yymm, then a five-digit sequence.
        Dim _Auto As New JS_Automatic With {.BranchID = "CN01", .TransID = "OC", .TransDate = New Date(2026, 11, 5)}
        Assert.True(_Auto.CreateID())
        ' Saving a compared document under that number is what the next CreateID counts from.
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionCompared_Save", {"@MRowID", "@DocumentID", "@DocumentDate", "@TransID", "@BranchID", "@SessionID"},
                                             {Funs.JS_NewID(), _Auto.DocumentID, New Date(2026, 11, 5), "OC", "CN01", Funs.JS_NewID()}, True))
        Dim _Next As New JS_Automatic With {.BranchID = "CN01", .TransID = "OC", .TransDate = New Date(2026, 11, 5)}
        Assert.True(_Next.CreateID())
        ' With 00001 saved, the next number for the same branch, TransID and month is 00002.
        Assert.Equal("OC2611-00001 OC2611-00002", _Auto.DocumentID & " " & _Next.DocumentID)
    End Sub

    <Fact>
    Public Sub ProcessingPrice_IsTheNewestListsLargestBreakNotAboveTheQuantity()
        ' Each price list saved here has one line: item, quantity break (@InvQty) and price
        ' (@InvCost).
        Dim _Line() As String = {"@ItemID", "@InvQty", "@InvCost"}
        ' Three lists for processor GC-P1 and product TP-P1: January at break 0 for 9, and two
        ' June lists at breaks 0 for 8 and 100 for 7.
        SaveEntry("OM_spProcessingPrice", "OPM", "GC-P1", New Date(2026, 1, 1), _Line, New Object() {"TP-P1", 0D, 9D})
        SaveEntry("OM_spProcessingPrice", "OPM", "GC-P1", New Date(2026, 6, 1), _Line, New Object() {"TP-P1", 0D, 8D})
        SaveEntry("OM_spProcessingPrice", "OPM", "GC-P1", New Date(2026, 6, 1), _Line, New Object() {"TP-P1", 100D, 7D})
        ' On 1 July the June lists are the newest on or before the date; for 50, the largest break
        ' not above it is 0, so the price is 8.
        Dim _Price As New OMPrice With {.OMDate = New Date(2026, 7, 1), .BranchID = "CN01", .ObjectID = "GC-P1", .FItemID = "TP-P1", .InvQty = 50D}
        _Price.Load()
        Assert.Equal(8D, _Price.InvCost)
        ' For 150, break 100 applies, so the price is 7.
        _Price.InvQty = 150D : _Price.Load()
        Assert.Equal(7D, _Price.InvCost)
        ' Before the June lists only January's price stands.
        _Price.OMDate = New Date(2026, 3, 1) : _Price.InvQty = 150D : _Price.Load()
        ' On 1 March the June lists are in the future, so January's 9 applies even for 150.
        Assert.Equal(9D, _Price.InvCost)
    End Sub

    <Fact>
    Public Sub ObjectStore_IsWhatWasIssuedLessWhatItsReceiptsUsed()
        ' The issue (OE) hands GC-S1 10 of NVL-S1.
        SaveEntry("PM_spProductionMExport", "OE", "GC-S1", Today, New String() {"@ItemID", "@InvQty"}, New Object() {"NVL-S1", 10D})
        Dim _PF As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        ' The receipt's material line, staged under its session: 6 of NVL-S1 used.
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinishedMTmp_Save", New String() {"@MItemID", "@InvQty", "@SessionID"}, New Object() {"NVL-S1", 6D, _Sess}, True))
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinished_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@TransID", "@SessionID"},
                                             New Object() {_PF, "OF-S1", Today, "GC-S1", "OF", _Sess}, True))
        ' The report writes its rows into a table named z + OutputName + _OM_tmpObjectStoreEnd,
        ' which is read just below.
        Assert.True(Data.JS_fExecuteNonQuery("OM_rptObjectStoreEnd", New String() {"@Date", "@ObjectID", "@OutputName"}, New Object() {Today, "GC-S1", "OMT"}, True))
        Dim _dt As DataTable = Data.JS_fReturnDataTable("SELECT * FROM [zOMT_OM_tmpObjectStoreEnd]", False)
        ' One row, holding 10 issued less 6 used = 4.
        Assert.Equal(4D, CDec(_dt.Rows.Cast(Of DataRow).Single()("InvQty")))
    End Sub

    <Fact>
    Public Sub Transfer_PrintsEachLineWithTheOrderThatReceivesIt()
        ' The order is inserted directly so that the transfer line can point at it by MRowID
        ' PM-T1.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID) VALUES ('PM-T1', 'OM-T1', 'OM')"))
        ' The transfer's line carries the order's MRowID as @PMMRowID, with 2.5 of NVL-T1.
        SaveEntry("PM_spProductionTransfer", "OR", "GC-T1", Today, New String() {"@PMMRowID", "@ItemID", "@InvQty"}, New Object() {"PM-T1", "NVL-T1", 2.5D})
        ' The print's choice of documents is given as session rows of the CFID MRowID, here the
        ' transfers of GC-T1.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) SELECT 'OMT-P', 'MRowID', MRowID FROM PM_tblProductionTransfer WHERE ObjectID = 'GC-T1'"))
        Assert.True(Data.JS_fExecuteNonQuery("CZ_rptProductionMR", New String() {"@SessionID", "@OutputName"}, New Object() {"OMT-P", "OMT"}, True))
        Dim _Row As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zOMT_CZ_tmpProductionMR]").Rows.Cast(Of DataRow).Single()
        ' PMID holds the receiving order's DocumentID (OM-T1), not its MRowID.
        Assert.Equal("OM-T1", _Row("PMID"))
        Assert.Equal(2.5D, CDec(_Row("InvQty")))
    End Sub

    ''' <summary>An order PM-R1 of 10 TP-R1 for GC-R1 using 5 NVL-R1 and 1 NVL-R2 (no colour), as the calculation stores it.</summary>
    Private Shared Sub SaveOrder()
        ' Order header PM-R1 for processor GC-R1, with the DocumentID OM-R1 that the processing
        ' report later filters on.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID, ObjectID) VALUES ('PM-R1', 'OM-R1', 'OM', 'GC-R1')"))
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty) VALUES ('PMF-R1', 'PM-R1', 'TP-R1', 10)"))
        ' Both materials hang on product line PMF-R1 through PMFRowID: 5 NVL-R1 and 1 NVL-R2 for
        ' the 10 TP-R1, so NVL-R1 runs at 0.5 per product.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrderM (RowID, MRowID, PMFRowID, MItemID, InvQty, iRow) VALUES ('PMM-R1', 'PM-R1', 'PMF-R1', 'NVL-R1', 5, 1), ('PMM-R2', 'PM-R1', 'PMF-R1', 'NVL-R2', 1, 2)"))
    End Sub

    ''' <summary>Stages a line of TP-R1 from order line PMF-R1 and returns the session.</summary>
    Private Shared Function StageF(ByVal _RowID As String, ByVal _Qty As Decimal) As String
        ' Each call uses a new session, so every staged line can be saved or checked on its own.
        Dim _Sess As String = Funs.JS_NewID()
        ' _RowID is staged as @SRowID, and it comes back as the line's key in the material
        ' calculation.
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinishedFTmp_Save", New String() {"@SRowID", "@PMMRowID", "@PMFRowID", "@FItemID", "@InvQty", "@SessionID"},
                                             New Object() {_RowID, "PM-R1", "PMF-R1", "TP-R1", _Qty, _Sess}, True))
        Return _Sess
    End Function

    <Fact>
    Public Sub Return_OffersWhatWasReceivedLessReturnedReopensItAndTakesBackItsMaterialsByProductLine()
        SaveOrder()
        ' Each pair holds TransID, IsOT flag and quantity: a receipt (OF, IsOT 0) of 6 and a
        ' return (OT, IsOT 1) of 2, each saved from its own staged line.
        For Each _Doc In {New Object() {"OF", 0, 6D}, New Object() {"OT", 1, 2D}}
            Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinished_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@TransID", "@IsOT", "@SessionID"},
                                                 New Object() {Funs.JS_NewID(), _Doc(0) & "-R1", Today, "GC-R1", _Doc(0), _Doc(1), StageF(Funs.JS_NewID(), _Doc(2))}, True))
        Next
        ' The return's picker proposes the 6 received less the 2 returned.
        Dim _Pick As New OM_frmProcessingReturnOM
        ' DetailFName returns the name of the stored procedure the return screen loads its offered
        ' lines with.
        Dim _SP As String = _Pick.GetType().GetMethod("DetailFName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Pick, Nothing)
        ' The return offers 6 received − 2 returned = 4.
        Assert.Equal(4D, CDec(Data.JS_fReturnDataTable(_SP, New String() {"@MRowID", "@TransID"}, New Object() {"PM-R1", ""}, True).Rows(0)("InvQtyRM")))
        ' The order's receipt picker counts the returned goods as still to receive: 10 - 6 + 2.
        Assert.Equal(6D, CDec(Data.JS_fReturnDataTable("PM_spProductionOrderF_Load", New String() {"@MRowID", "@TransID"}, New Object() {"PM-R1", ""}, True).Rows(0)("InvQtyRM")))
        ' So does the processing report (OY11): 4 received net, 6 still to come.
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE PM_tblProductionOrder SET DocumentDate = @D WHERE MRowID = 'PM-R1'", New String() {"@D"}, New Object() {Today}, False))
        Assert.True(Data.JS_fExecuteNonQuery("OM_rptProcessingTrial", New String() {"@Date1", "@Date2", "@OutputName"}, New Object() {Today, Today, "OMT"}, True))
        Dim _OY11 As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zOMT_OM_tmpProcessingTrial] WHERE PMID = 'OM-R1'", False).Rows(0)
        ' InvQtyEnd is the net 4 received and InvQtyBal is 10 − 4 = 6 still to come.
        Assert.Equal("4 6", CDec(_OY11("InvQtyEnd")).ToString("0") & " " & CDec(_OY11("InvQtyBal")).ToString("0"))
        ' Returning 5 more is over what was received; 4 is not.
        Assert.Equal(1, Data.JS_fReturnDataTable("OM_spProcessingReturnF_OverOF", New String() {"@MRowID", "@SessionID"}, New Object() {"", StageF("OTF-R5", 5D)}, True).Rows.Count)
        ' This session of 4 is used for both the over check and the material calculation.
        Dim _Sess As String = StageF("OTF-R4", 4D)
        ' Exactly 4 gives no over-quantity row.
        Assert.Equal(0, Data.JS_fReturnDataTable("OM_spProcessingReturnF_OverOF", New String() {"@MRowID", "@SessionID"}, New Object() {"", _Sess}, True).Rows.Count)
        ' Each material comes back under the product line it belongs to (PFFRowID), in the product's share.
        Dim _M As DataRow = Data.JS_fReturnDataTable("OM_spProcessingReturnM_Calc", New String() {"@MRowID", "@SessionID"}, New Object() {"", _Sess}, True).Select("MItemID = 'NVL-R1'").Single()
        ' PFFRowID is the staged product line's SRowID, OTF-R4, so each material is tied to its
        ' own product line.
        Assert.Equal("OTF-R4", _M("PFFRowID"))
        Assert.Equal(2D, CDec(_M("InvQty")))
    End Sub

    <Fact>
    Public Sub TransferPick_ListsTheOrdersLinesOfTheTransferredMaterialOnly()
        ' The tests share one database in no fixed order, so the order's fixed rows are inserted
        ' only when no earlier test has inserted them.
        If Data.JS_fReturnDataTable("SELECT MRowID FROM PM_tblProductionOrder WHERE MRowID = 'PM-R1'", False).Rows.Count = 0 Then SaveOrder()
        ' The picker is set to the transferred material NVL-R2 with no colour and size 0.
        Dim _Pick As New OM_frmProcessingTransferOM2 With {.MItemID = "NVL-R2", .MColorID = "", .MItemSize = 0}
        _Pick.GetType().GetMethod("LoadDetail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Pick, New Object() {"PM-R1"})
        Dim _Lines As BindingSource = _Pick.GetType().GetField("bds2", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_Pick)
        ' Only the order's NVL-R2 line (PMM-R2) is listed; the NVL-R1 line of the same order is
        ' left out.
        Assert.Equal("PMM-R2", CType(_Lines.Cast(Of DataRowView).Single()("RowID"), String))
    End Sub

    ''' <summary>Runs a screen's step with the error boxes it shows closed, and gives their texts.</summary>
    Friend Shared Function Boxes(ByVal _Step As Action) As String
        Dim _Texts As New List(Of String)
        ' The step may block in modal loops, and a timer on this thread still ticks inside them,
        ' closing boxes every 300 ms.
        Dim _Timer As New Timer With {.Interval = 300}
        AddHandler _Timer.Tick, Sub()
                                    ' The boxes are copied to a list first, since closing a form
                                    ' changes OpenForms while it is enumerated.
                                    For Each _Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f Is JS_frmErrShow OrElse TypeOf f Is JS_frmErrorList).ToList()
                                        ' An error box gives its message; an error list gives only
                                        ' its form name.
                                        _Texts.Add(If(TypeOf _Box Is JS_frmErrShow, CType(_Box, JS_frmErrShow).Msg, _Box.Name)) : _Box.Close()
                                    Next
                                End Sub
        _Timer.Start()
        Try
            _Step()
        Finally
            ' The timer is stopped in Finally so that it cannot close boxes for a later test, even
            ' when the step throws.
            _Timer.Stop()
        End Try
        ' An empty string means the step showed no error box.
        Return String.Join(" | ", _Texts)
    End Function

    Friend Shared Function Grid(ByVal _Form As Form, ByVal _Name As String) As DataGridView
        ' Searches the whole control tree for the name and takes the first match, which must be a
        ' DataGridView.
        Return CType(_Form.Controls.Find(_Name, True)(0), DataGridView)
    End Function

    ''' <summary>A cell typed as the user types it: made current, given its value, and its change handed to the screen as the grid hands a typed one.</summary>
    Private Shared Sub Type(ByVal _Grid As DataGridView, ByVal _Row As Integer, ByVal _Col As String, ByVal _Value As Object)
        ' EndEdit closes any open editor, so that the value set next is not overwritten when an
        ' editor commits.
        _Grid.CurrentCell = _Grid.Item(_Col, _Row) : _Grid.EndEdit()
        _Grid.Item(_Col, _Row).Value = _Value
        ' The form's non-public handler named after the grid plus "_CellValueChanged" is called
        ' with the cell's column index and row, so the screen reacts as it does to a typed value;
        ' the screen must have such a method.
        _Grid.FindForm().GetType().GetMethod(_Grid.Name & "_CellValueChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(_Grid.FindForm(), {_Grid, New DataGridViewCellEventArgs(_Grid.Columns(_Col).Index, _Row)})
    End Sub

    ''' <summary>A new document on its screen with its header boxes filled, the objects and items read again as their screens' Lưu has them read.</summary>
    Friend Shared Function NewDoc(Of T As {JS_Form, New})(ByVal _MenuID As String, ByVal ParamArray _Boxes As String()) As T
        ' Called first so that objects and items inserted by a test are seen by the screen's
        ' lists.
        DataLoad.WelvotroCache("")
        ' Design mode is turned off so the screen builds as at run time; every caller turns it
        ' back on in Finally.
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True : Common.JS_IsDesignMode = False
        Dim _Form As T = FATests.Open(Of T)(_MenuID)
        ' The Add button starts a new document before its header boxes are filled.
        FATests.Press(_Form, "JS_ActionBar1_AddClick")
        ' _Boxes is read in pairs of control name then text, so it must have an even length.
        For i As Integer = 0 To _Boxes.Length - 1 Step 2
            _Form.Controls.Find(_Boxes(i), True)(0).Text = _Boxes(i + 1)
        Next
        Return _Form
    End Function

    <Fact>
    Public Sub Order_OfItemsTakenByQuickEntry_IsDatedAndPricedAsATypedOneAndSaved()
        ' IsOMNonePP is set for the order screen, and the norms give TP-Q1 2 NVL-Q per unit and
        ' TP-Q2 1 per unit.
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE OM_tblSetup SET IsOMNonePP = 1; INSERT INTO CF_tblUMList (UMID, UMName) VALUES ('C', 'C'), ('K', 'K'); " &
            "INSERT INTO CF_tblObjectList (ObjectID, ObjectName, IsVendor) VALUES ('GC-Q', 'GC-Q', 1); " &
            "INSERT INTO CF_tblStoreList (StoreID, StoreName) VALUES ('K-Q', 'K-Q'); INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID) VALUES ('OM-Q', 'OM-Q', 'OM'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, IsFGood) VALUES ('TP-Q1', 'TP-Q1', 'C', 'C', 1), ('TP-Q2', 'TP-Q2', 'C', 'C', 1), ('NVL-Q', 'NVL-Q', 'K', 'K', 0); " &
            "INSERT INTO PM_tblProductionNorm (MRowID, FItemID, iApp) VALUES ('PN-Q1', 'TP-Q1', 2), ('PN-Q2', 'TP-Q2', 2); " &
            "INSERT INTO PM_tblProductionNormMaterial (RowID, MRowID, MItemID, InvQty) VALUES ('PNM-Q1', 'PN-Q1', 'NVL-Q', 2), ('PNM-Q2', 'PN-Q2', 'NVL-Q', 1)"))
        Try
            Using _Form As OM_frmProcessingOrder = NewDoc(Of OM_frmProcessingOrder)("OM", "cmbProfileID", "OM-Q", "cmbObjectID", "GC-Q", "txtMemoVN", "LGC-Q")
                ' Tiện ích > Nhập nhanh mặt hàng: the item picker stages the two products as its Chọn does (colour ZZZ, none).
                Dim _Pick As New AP_ItemList With {.SessionID = Funs.JS_NewID(), .BranchID = "CN01", .iData = 1, .ColorID = "ZZZ"}
                For Each _Item As String In {"TP-Q1", "TP-Q2"}
                    _Pick.ItemID = _Item : _Pick.RowAdd()
                Next
                ' Save stages the picked items under the picker's session, which CFILoad then
                ' reads into the order's lines.
                Assert.True(_Pick.Save())
                _Form.GetType().GetMethod("CFILoad", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {_Pick.SessionID})
                ' Each line starts dated today, as a typed line does; its store, quantity and price are typed and give its amount.
                Dim _F As DataGridView = Grid(_Form, "dgvF")
                ' Each entry gives the line index, quantity and price: 10 at 5,000 and 20 at
                ' 3,000.
                For Each _Line As Object() In {New Object() {0, 10D, 5000D}, New Object() {1, 20D, 3000D}}
                    Assert.Equal(Today, CDate(_F.Item("Date1", _Line(0)).Value))
                    ' Typing quantity and price makes the line's amount: 10 × 5,000 = 50,000 and
                    ' 20 × 3,000 = 60,000.
                    Type(_F, _Line(0), "StoreID", "K-Q") : Type(_F, _Line(0), "InvQty", _Line(1)) : Type(_F, _Line(0), "InvUnit", _Line(2))
                Next
                ' Materials are worked out before Lưu, as on the screen; no error box may show
                ' during either step.
                Assert.Equal("", Boxes(Sub()
                                           FATests.Press(_Form, "btnCalcM_Click")
                                           FATests.Press(_Form, "JS_ActionBar1_SaveClick")
                                       End Sub))
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        ' Lines are read in iRow order, and each is formatted as item/colour/dated-today/amount
        ' before VAT.
        Dim _Saved As String() = Data.JS_fReturnDataTable("SELECT F.FItemID, F.FColorID, F.Date1, F.BaseAmtBefVAT FROM PM_tblProductionOrder G " &
            "INNER JOIN PM_tblProductionOrderF F ON F.MRowID = G.MRowID WHERE G.ObjectID = 'GC-Q' ORDER BY F.iRow", False).AsEnumerable().
            Select(Function(r) CStr(r("FItemID") & "/" & r("FColorID") & "/" & (CDate(r("Date1")) = Today) & "/" & CDec(r("BaseAmtBefVAT")).ToString("0"))).ToArray()
        ' The colour is saved blank, not as ZZZ, and each line keeps today's date and its typed
        ' amount.
        Assert.Equal({"TP-Q1//True/50000", "TP-Q2//True/60000"}, _Saved)
        ' Their materials from the norms: 2 x 10 and 1 x 20.
        Assert.Equal(40D, CDec(Data.JS_fReturn1Value("SELECT SUM(M.InvQty) FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM M ON M.MRowID = G.MRowID WHERE G.ObjectID = 'GC-Q'", False)))
    End Sub

    <Fact>
    Public Sub Return_OfAnOrdersReceivedGoods_ShowsItsMaterialsWhereOneLacksAStoreAndIsSaved()
        ' Two stores (K-T with iStore 0, KGC-T with iStore 2), the accounts the return posts to,
        ' and an order of 10 TP-T needing 5 NVL-T.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblObjectList (ObjectID, ObjectName, IsVendor) VALUES ('GC-T', 'GC-T', 1); " &
            "INSERT INTO CF_tblStoreList (StoreID, StoreName, iStore) VALUES ('K-T', 'K-T', 0), ('KGC-T', 'KGC-T', 2); " &
            "INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID) VALUES ('OT-T', 'OT-T', 'OT'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, IsFGood) VALUES ('TP-T', 'TP-T', 'C', 'C', 1), ('NVL-T', 'NVL-T', 'K', 'K', 0); " &
            "UPDATE CF_tblItemList SET InvAcctID = '152T' WHERE ItemID = 'NVL-T'; UPDATE CF_tblItemList SET InvAcctID = '155T' WHERE ItemID = 'TP-T'; " &
            "INSERT INTO CF_tblAccountList (AccountID, AccountName, IsDebt, IsInv, IsVAT) VALUES ('331T', '331T', 1, 0, 0), ('1331T', '1331T', 0, 0, 1), " &
            "('155T', '155T', 0, 1, 0), ('152T', '152T', 0, 1, 0), ('154T', '154T', 0, 0, 0), ('627T', '627T', 0, 0, 0), ('621T', '621T', 0, 0, 0); " &
            "INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID, ObjectID) VALUES ('PM-T', 'OM-T', 'OM', 'GC-T'); " &
            "INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty, VolQty) VALUES ('PMF-T', 'PM-T', 'TP-T', 10, 10); " &
            "INSERT INTO PM_tblProductionOrderM (RowID, MRowID, PMFRowID, MItemID, InvQty, iRow) VALUES ('PMM-T', 'PM-T', 'PMF-T', 'NVL-T', 5, 1)"))
        ' 6 of the 10 received (OF), using 3 of the material.
        Dim _Sess As String = Funs.JS_NewID()
        ' The receipt of 6 TP-T and its 3 NVL-T are staged under one session before the receipt's
        ' header is saved.
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinishedFTmp_Save", New String() {"@PMMRowID", "@PMFRowID", "@FItemID", "@InvQty", "@VolQty", "@SessionID"},
                                             New Object() {"PM-T", "PMF-T", "TP-T", 6D, 6D, _Sess}, True))
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinishedMTmp_Save", New String() {"@PMMRowID", "@PMFRowID", "@MItemID", "@InvQty", "@VolQty", "@SessionID"},
                                             New Object() {"PM-T", "PMF-T", "NVL-T", 3D, 3D, _Sess}, True))
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinished_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@TransID", "@SessionID"},
                                             New Object() {Funs.JS_NewID(), "OF-T", Today, "GC-T", "OF", _Sess}, True))
        Try
            Using _Form As OM_frmProcessingReturn = NewDoc(Of OM_frmProcessingReturn)("OT", "cmbProfileID", "OT-T", "cmbObjectID", "GC-T", "txtMemoVN", "Trả TP-T",
                                                                                  "cmbDebtAcctID", "331T", "cmbVATAcctID", "1331T")
                ' The return is marked as booked without VAT.
                CType(_Form.Controls.Find("chkIsNoneVAT", True)(0), CheckBox).Checked = True
                ' 9.Chọn LSX: 2 of the 6 received picked to go back, staged as the pick's Chọn stages them.
                Dim _Pick As String = Funs.JS_NewID()
                ' The pick stages 2 TP-T against order line PMF-T as @SRowID under its own
                ' session, which LoadPM then loads.
                Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionOrderFTmp_Save", New String() {"@SRowID", "@FItemID", "@InvQty", "@VolQty", "@SessionID"}, New Object() {"PMF-T", "TP-T", 2D, 2D, _Pick}, True))
                _Form.GetType().GetMethod("LoadPM", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {_Pick})
                Dim _F As DataGridView = Grid(_Form, "dgvF")
                ' The product, as its material below, comes with its item's stock account.
                Type(_F, 0, "StoreID", "K-T")
                Type(_F, 0, "OffAcctID", "154T") : Type(_F, 0, "ExpAcctID", "627T")
                ' Working out the materials gives 2 × 5/10 = 1 NVL-T, with no store yet.
                Assert.Equal("", Boxes(Sub() FATests.Press(_Form, "btnCalcM_Click")))
                Dim _M As DataGridView = Grid(_Form, "dgvM")
                Type(_M, 0, "OffAcctID", "621T")
                ' Its material without a store: Lưu shows the materials page (7.Nguyên liệu), where the store is marked.
                Dim _Pages As Object = _Form.GetType().GetProperty("sptDetail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(_Form)
                ' Page 0 is selected first, so that a move to the materials page on Lưu can be
                ' seen.
                _Pages.SelectedTabIndex = 0
                ' Lưu with the material's store empty shows no error box; it moves to page 1 and
                ' marks the store cell, and the document is not yet saved.
                Assert.Equal("", Boxes(Sub() FATests.Press(_Form, "JS_ActionBar1_SaveClick")))
                Assert.Equal(1, CInt(_Pages.SelectedTabIndex))
                Assert.NotEqual("", _M.Item("StoreID", 0).ErrorText)
                Type(_M, 0, "StoreID", "KGC-T")
                ' With the store filled, Lưu passes.
                Assert.Equal("", Boxes(Sub() FATests.Press(_Form, "JS_ActionBar1_SaveClick")))
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        Dim _OT As DataRow = Data.JS_fReturnDataTable("SELECT H.IsOT, H.IsNoneVAT, F.InvQty, M.InvQty AS MQty, F.InvAcctID, M.InvAcctID AS MAcctID FROM PM_tblProductionFinished H INNER JOIN PM_tblProductionFinishedF F ON F.MRowID = H.MRowID " &
            "INNER JOIN PM_tblProductionFinishedM M ON M.MRowID = H.MRowID WHERE H.TransID = 'OT' AND H.ObjectID = 'GC-T'", False).Rows(0)
        ' Returned 2 of TP-T and the 1 NVL-T of theirs (5 for 10).
        Assert.Equal("True True 2 1 155T 152T", CBool(_OT("IsOT")) & " " & CBool(_OT("IsNoneVAT")) & " " & CDec(_OT("InvQty")).ToString("0") & " " & CDec(_OT("MQty")).ToString("0") & " " & _OT("InvAcctID") & " " & _OT("MAcctID"))
    End Sub

    <Fact>
    Public Sub Posting_OfAReturn_IsTheReceiptTheOtherWayRound()
        ' A receipt (OF) and a return (OT) of the same product, fee and VAT, posted as the ledger's re-post (GZP) runs them.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionFinished (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID, DebtAcctID, " &
            "VATAcctID, IsOT) VALUES ('OFP-1', 'OFP1', @D, 'OF', 'CN01', 'GC-P', '331', '1331', 0), ('OFP-2', 'OTP2', @D, 'OT', 'CN01', 'GC-P', '331', '1331', 1); " &
            "INSERT INTO PM_tblProductionFinishedF (RowID, MRowID, FItemID, CostAmt, BaseAmtBefVAT, BaseAmtVAT, InvAcctID, OffAcctID, ExpAcctID, iRow) VALUES " &
            "('OFP-1F', 'OFP-1', 'TP-P', 100, 50, 5, '155', '154', '154', 1), ('OFP-2F', 'OFP-2', 'TP-P', 20, 10, 1, '155', '154', '154', 1)", {"@D"}, {Today}, False))
        ' Documents are posted by the MRowID pattern 'OFP-%' over a date range of today.
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinished_Post", {"@MRowID", "@Date1", "@Date2"}, {"OFP-%", Today, Today}, True))
        ' The receipt debits 155/154 for cost 100, 154/331 for the fee 50 and 1331/331 for VAT 5;
        ' the return posts its 20, 10 and 1 to the same pairs reversed. Only debit lines are read,
        ' ordered by document and iRow.
        Assert.Equal({"OFP1 155 154 100", "OFP1 154 331 50", "OFP1 1331 331 5", "OTP2 154 155 20", "OTP2 331 154 10", "OTP2 331 1331 1"},
            Data.JS_fReturnDataTable("SELECT G.DocumentID, D.AccountID, D.OffsetID, D.Debit FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G " &
            "ON G.MRowID = D.MRowID WHERE G.MRowID LIKE 'OFP-%' AND D.Debit > 0 ORDER BY G.DocumentID, D.iRow", False).AsEnumerable().
            Select(Function(r) r("DocumentID") & " " & r("AccountID") & " " & r("OffsetID") & " " & CDec(r("Debit")).ToString("0")).ToArray())
    End Sub

    <Fact>
    Public Sub Deleting_AReturnOrAnInvoiceTheRePostBooked_TakesItsJournalAndItsDebtAway()
        ' A receipt (OF) with its return (OT) and processing invoice (OV), and a purchase invoice (VP), posted by the re-post (GZP).
        Ledger.Master()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionFinished (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID, DebtAcctID, " &
            "VATAcctID, IsOT) VALUES ('OFD-1', 'OFD1', @D, 'OF', 'CN01', 'GC-D', '331', '1331', 0), ('OFD-2', 'OTD2', @D, 'OT', 'CN01', 'GC-D', '331', '1331', 1); " &
            "INSERT INTO PM_tblProductionFinishedF (RowID, MRowID, FItemID, CostAmt, BaseAmtBefVAT, InvAcctID, OffAcctID, iRow) VALUES " &
            "('OFD-1F', 'OFD-1', 'TP-D', 100, 50, '155', '154', 1), ('OFD-2F', 'OFD-2', 'TP-D', 20, 10, '155', '154', 1); " &
            "INSERT INTO OM_tblProcessingInvoice (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID) VALUES ('OFD-3', 'OVD3', @D, 'OV', 'CN01', 'GC-D'); " &
            "INSERT INTO OM_tblProcessingInvoiceDetail (RowID, MRowID, OFMRowID, BaseAmtVAT) VALUES ('OFD-3V', 'OFD-3', 'OFD-1', 5); " &
            "INSERT INTO PI_tblPurchasingItem (MRowID, DocumentID, TransID, ObjectID, DebtAcctID, VATAcctID) VALUES ('OFD-P', 'PID', 'PI', 'NCC1', '331', '1331'); " &
            "INSERT INTO PI_tblPurchasingInvoice (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID) VALUES ('OFD-4', 'VPD4', @D, 'VP', 'CN01', 'NCC1'); " &
            "INSERT INTO PI_tblPurchasingInvoiceDetail (RowID, MRowID, PIMRowID, BaseAmtVAT) VALUES ('OFD-4V', 'OFD-4', 'OFD-P', 7)", {"@D"}, {Today}, False))
        ' The re-post books all four documents together by the pattern 'OFD-%' for today.
        Assert.True(Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Post", {"@MRowID", "@Date1", "@Date2"}, {"OFD-%", Today, Today}, True))
        ' Deleted as their screens' Xóa does, they leave only the receipt's entry, lines and debt.
        For Each _Del In {"PM_spProductionFinished_Del OFD-2", "OM_spProcessingInvoice_Del OFD-3", "PI_spPurchasingInvoice_Del OFD-4"}
            Assert.True(Data.JS_fExecuteNonQuery(_Del.Split(" "c)(0), {"@MRowID"}, {_Del.Split(" "c)(1)}, True))
        Next
        ' With 'E', 'L' and 'D' prefixes for entry, lines and debt, sorted, only OFD-1's three
        ' remain; the deleted return and both invoices leave nothing behind.
        Assert.Equal({"D OFD-1", "E OFD-1", "L OFD-1"}, Data.JS_fReturnDataTable("SELECT 'E ' + MRowID AS K FROM GJ_tblJournalEntry WHERE MRowID LIKE 'OFD-%' " &
            "UNION SELECT 'L ' + MRowID FROM GJ_tblJournalEntryDetail WHERE MRowID LIKE 'OFD-%' UNION SELECT 'D ' + MRowID FROM DM_tblDebtList " &
            "WHERE MRowID LIKE 'OFD-%' ORDER BY 1", False).AsEnumerable().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub ProcessingInvoice_TakesTheReceiptsBookedWithoutVATOnceAndMarksThemInvoiced()
        ' Two receipts (OF) of GC-V: OFV1 booked with its VAT 5, OFV2 'Không hạch toán thuế GTGT' (IsNoneVAT), its VAT 3 left to the invoice (OV).
        Ledger.Master()
        ' OFV-1 is booked with its VAT (IsNoneVAT 0); OFV-2, with IsNoneVAT 1, leaves its VAT of 3
        ' to the invoice.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionFinished (MRowID, DocumentID, DocumentDate, TransID, BranchID, ObjectID, DebtAcctID, " &
            "VATAcctID, IsNoneVAT) VALUES ('OFV-1', 'OFV1', @D, 'OF', 'CN01', 'GC-V', '331', '1331', 0), ('OFV-2', 'OFV2', @D, 'OF', 'CN01', 'GC-V', '331', '1331', 1); " &
            "INSERT INTO PM_tblProductionFinishedF (RowID, MRowID, FItemID, InvQty, InvUnit, BaseAmtBefVAT, BaseAmtVAT, InvAcctID, OffAcctID, iRow) VALUES " &
            "('OFV-1F', 'OFV-1', 'TP-V', 5, 10, 50, 5, '155', '154', 1), ('OFV-2F', 'OFV-2', 'TP-V', 3, 10, 30, 3, '155', '154', 1)", {"@D"}, {Today}, False))
        ' The OV's 'Chọn phiếu nhận thành phẩm' (OM_spProcessingInvoiceDetail_OF), its lines' VAT at 10%, saved; then the re-post (GZP).
        Dim _Sess As String = Funs.JS_NewID()
        ' The invoice's pick of receipts for GC-V is staged line by line, as the screen's Chọn
        ' does.
        For Each _Line As DataRow In Data.JS_fReturnDataTable("OM_spProcessingInvoiceDetail_OF", {"@ObjectID", "@Date"}, {"GC-V", Today}, True).Rows
            ' VAT at 10% of the amount before VAT: 30 → 3 for OFV-2's line.
            Assert.True(Data.JS_fExecuteNonQuery("OM_spProcessingInvoiceDetailTmp_Save", {"@OFMRowID", "@OFDRowID", "@ItemID", "@InvQty", "@BaseAmtBefVAT", "@BaseAmtVAT", "@SessionID"},
                {_Line("OFMRowID"), _Line("OFDRowID"), _Line("ItemID"), _Line("InvQty"), _Line("BaseAmtBefVAT"), CDec(_Line("BaseAmtBefVAT")) / 10, _Sess}, True))
        Next
        Assert.True(Data.JS_fExecuteNonQuery("OM_spProcessingInvoice_Save", {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@BranchID", "@TransID", "@SessionID"},
                                             {"OFV-3", "OVV3", Today, "GC-V", "CN01", "OV", _Sess}, True))
        Assert.True(Data.JS_fExecuteNonQuery("GJ_spJournalEntry_Post", {"@MRowID", "@Date1", "@Date2"}, {"OFV-%", Today, Today}, True))
        ' The state is read again on each call: the sum of debits to 1331, then each receipt's
        ' IsHadOV flag in MRowID order.
        Dim _State As Func(Of String) = Function() CDec(Data.JS_fReturn1Value("SELECT SUM(Debit) FROM GJ_tblJournalEntryDetail WHERE MRowID LIKE 'OFV-%' AND AccountID = '1331'", False)).ToString("0") &
            " " & String.Join(" ", Data.JS_fReturnDataTable("SELECT IsHadOV FROM PM_tblProductionFinished WHERE MRowID LIKE 'OFV-%' ORDER BY MRowID", False).AsEnumerable().Select(Function(r) CBool(r(0))))
        ' The VAT once each (5 + 3), and OFV2 shows 'Đã có hóa đơn GTGT'; the OV deleted, OFV2 is free again.
        Assert.Equal("8 False True", _State())
        Assert.True(Data.JS_fExecuteNonQuery("OM_spProcessingInvoice_Del", {"@MRowID"}, {"OFV-3"}, True))
        ' Once the invoice is deleted, its 3 of VAT leaves the ledger and OFV-2 is no longer
        ' marked.
        Assert.Equal("5 False False", _State())
    End Sub

    <Fact>
    Public Sub Order_WithTheBlankLineTheBOMLeavesAtTheEndOfItsMaterials_IsNotTakenForAProductThatUsesItself()
        Try
            Using _Form As OM_frmProcessingOrder = NewDoc(Of OM_frmProcessingOrder)("OM")
                ' The private material table behind the screen's materials grid is read through
                ' reflection.
                Dim _M As DataTable = CType(_Form.GetType().GetField("_dtM", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_Form), DataTable)
                _M.Rows.Add(_M.NewRow()) : _M.Rows(0)("FItemID") = "TP-B" : _M.Rows(0)("MItemID") = "NVL-B"
                ' JS_sDataAddRow appends the blank row left at the end, whose FItemID and MItemID
                ' are both empty.
                Subs.JS_sDataAddRow(_M)
                Grid(_Form, "dgvM").DataSource = _M
                ' IsKillItselft returns False: the blank row's equal empty items are not taken as
                ' a product that uses itself.
                Assert.False(CBool(_Form.GetType().GetMethod("IsKillItselft", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, Nothing)))
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    <Fact>
    Public Sub Order_ScrapPercentTypedOnAProductLine_AsksForTheMaterialsAgain()
        ' An order of 10 TP-X1 is inserted directly, and its item is added so the screen can load
        ' the line.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID, ObjectID) VALUES ('PM-X1', 'OM-X1', 'OM', 'GC-X1'); " &
            "INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty) VALUES ('PMF-X1', 'PM-X1', 'TP-X1', 10); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, IsFGood) VALUES ('TP-X1', 'TP-X1', 'C', 'C', 1)"))
        Try
            Using _Form As OM_frmProcessingOrder = NewDoc(Of OM_frmProcessingOrder)("OM")
                _Form.GetType().GetMethod("LoadDetail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {"PM-X1"})
                ' The line's % phế phẩm typed: Lưu then asks for the materials to be worked out again (_IsFChange).
                Type(Grid(_Form, "dgvF"), 0, "ScrapPer", 5D)
                ' _IsFChange set to True marks that the materials must be worked out again before
                ' Lưu.
                Assert.True(CBool(_Form.GetType().GetField("_IsFChange", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_Form)))
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    <Fact>
    Public Sub Order_ShortcutsOfTheButtonsTheConfigHides_OpenNothing()
        ' Kế hoạch sản xuất (PP), Yêu cầu gia công (OQ) and Đơn hàng (SO) switched off: their buttons are hidden.
        Assert.True(Data.JS_fExecuteNonQuery("UPDATE AP_tblTransList SET IsDisable = 1 WHERE TransID IN ('PP', 'OQ', 'SO')"))
        Dim _Opened As New List(Of String)
        Dim _Timer As New Timer With {.Interval = 300}
        AddHandler _Timer.Tick, Sub()
                                    ' Any modal form, such as a picker a shortcut opens, is
                                    ' recorded by its type name and closed.
                                    For Each _Dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        _Opened.Add(_Dialog.GetType().Name) : _Dialog.Close()
                                    Next
                                End Sub
        Try
            Using _Form As OM_frmProcessingOrder = NewDoc(Of OM_frmProcessingOrder)("OM")
                ' The timer starts only once the screen is open, so only dialogs the shortcuts
                ' open are recorded.
                _Timer.Start()
                ' Ctrl+B (plan's barcode), Ctrl+Q (request), Ctrl+S (sales order) open no picker.
                For Each _Key As Keys In {Keys.B, Keys.Q, Keys.S}
                    ' Me_KeyDown is called directly with Ctrl plus each key, as a key press would
                    ' reach it.
                    _Form.GetType().GetMethod("Me_KeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {_Form, New KeyEventArgs(Keys.Control Or _Key)})
                Next
                ' No dialog opened: the shortcuts of hidden buttons are ignored.
                Assert.Equal("", String.Join(" ", _Opened))
            End Using
        Finally
            _Timer.Stop()
            Data.JS_fExecuteNonQuery("UPDATE AP_tblTransList SET IsDisable = 0 WHERE TransID IN ('PP', 'OQ', 'SO')")
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    <Fact>
    Public Sub Return_ByAReceiptRequestsBarcode_ShowsItsLinesWithTheProfilesStore()
        ' Profile OT-I gives K-I as StoreID1, and the request YC-I for GC-I holds one line of 3
        ' TP-I.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblProfileList (ProfileID, ProfileName, TransID, StoreID1) VALUES ('OT-I', 'OT-I', 'OT', 'K-I'); " &
            "INSERT INTO CF_tblItemList (ItemID, ItemName, InvUMID, VolUMID, IsFGood) VALUES ('TP-I', 'TP-I', 'C', 'C', 1); " &
            "INSERT INTO IV_tblIERequired (MRowID, DocumentID, ObjectID) VALUES ('IS-I', 'YC-I', 'GC-I'); " &
            "INSERT INTO IV_tblIERequiredDetail (RowID, MRowID, ItemID, InvQty, VolQty, iRow) VALUES ('ISD-I', 'IS-I', 'TP-I', 3, 3, 1)"))
        Try
            Using _Form As OM_frmProcessingReturn = NewDoc(Of OM_frmProcessingReturn)("OT", "cmbProfileID", "OT-I", "cmbObjectID", "GC-I")
                ' IRSID takes the request's DocumentID, as a scanned barcode gives it.
                _Form.GetType().GetMethod("IRSID", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Form, {"YC-I"})
                Dim _F As DataGridView = Grid(_Form, "dgvF")
                ' One line, TP-I, in store K-I: the store comes from the profile, since the
                ' request line holds none.
                Assert.Equal("TP-I K-I", String.Join(",", Enumerable.Range(0, _F.RowCount).Select(Function(i) _F.Item("FItemID", i).Value & " " & _F.Item("StoreID", i).Value)))
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

End Class
