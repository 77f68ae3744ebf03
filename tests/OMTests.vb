Imports Cyvotor.Libs
Imports Cyvotor.OM
Imports Xunit

''' <summary>
''' 024_CyvotorOM against the SQL Server stand-in: the processing price a line takes (OMPrice) from the price
''' lists saved, and the materials a processor holds after an issue and a receipt that used some of them.
''' </summary>
Public Class OMTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
    End Sub

    Private Shared Sub SaveEntry(ByVal _SP As String, ByVal _TransID As String, ByVal _ObjectID As String, ByVal _Date As Date, ByVal _Line() As String, ByVal _Values() As Object)
        Dim _Sess As String = Funs.JS_NewID()
        Dim _N As New List(Of String)({"@SessionID"}) : _N.AddRange(_Line)
        Dim _V As New List(Of Object)({_Sess}) : _V.AddRange(_Values)
        Assert.True(Data.JS_fExecuteNonQuery(_SP & "DetailTmp_Save", _N.ToArray, _V.ToArray, True))
        Assert.True(Data.JS_fExecuteNonQuery(_SP & "_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@BranchID", "@TransID", "@CreatorID", "@SessionID"},
                                             New Object() {Funs.JS_NewID(), _TransID & Funs.JS_NewID().Substring(0, 6), _Date, _ObjectID, "CN01", _TransID, "ADMIN", _Sess}, True))
    End Sub

    <Fact>
    Public Sub Comparison_TakesTheNumberAfterTheLastSavedOne()
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
        Dim _Auto As New JS_Automatic With {.BranchID = "CN01", .TransID = "OC", .TransDate = New Date(2026, 11, 5)}
        Assert.True(_Auto.CreateID())
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionCompared_Save", {"@MRowID", "@DocumentID", "@DocumentDate", "@TransID", "@BranchID", "@SessionID"},
                                             {Funs.JS_NewID(), _Auto.DocumentID, New Date(2026, 11, 5), "OC", "CN01", Funs.JS_NewID()}, True))
        Dim _Next As New JS_Automatic With {.BranchID = "CN01", .TransID = "OC", .TransDate = New Date(2026, 11, 5)}
        Assert.True(_Next.CreateID())
        Assert.Equal("OC2611-00001 OC2611-00002", _Auto.DocumentID & " " & _Next.DocumentID)
    End Sub

    <Fact>
    Public Sub ProcessingPrice_IsTheNewestListsLargestBreakNotAboveTheQuantity()
        Dim _Line() As String = {"@ItemID", "@InvQty", "@InvCost"}
        SaveEntry("OM_spProcessingPrice", "OPM", "GC-P1", New Date(2026, 1, 1), _Line, New Object() {"TP-P1", 0D, 9D})
        SaveEntry("OM_spProcessingPrice", "OPM", "GC-P1", New Date(2026, 6, 1), _Line, New Object() {"TP-P1", 0D, 8D})
        SaveEntry("OM_spProcessingPrice", "OPM", "GC-P1", New Date(2026, 6, 1), _Line, New Object() {"TP-P1", 100D, 7D})
        Dim _Price As New OMPrice With {.OMDate = New Date(2026, 7, 1), .BranchID = "CN01", .ObjectID = "GC-P1", .FItemID = "TP-P1", .InvQty = 50D}
        _Price.Load()
        Assert.Equal(8D, _Price.InvCost)
        _Price.InvQty = 150D : _Price.Load()
        Assert.Equal(7D, _Price.InvCost)
        ' Before the June lists only January's price stands.
        _Price.OMDate = New Date(2026, 3, 1) : _Price.InvQty = 150D : _Price.Load()
        Assert.Equal(9D, _Price.InvCost)
    End Sub

    <Fact>
    Public Sub ObjectStore_IsWhatWasIssuedLessWhatItsReceiptsUsed()
        SaveEntry("PM_spProductionMExport", "OE", "GC-S1", Today, New String() {"@ItemID", "@InvQty"}, New Object() {"NVL-S1", 10D})
        Dim _PF As String = Funs.JS_NewID(), _Sess As String = Funs.JS_NewID()
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinishedMTmp_Save", New String() {"@MItemID", "@InvQty", "@SessionID"}, New Object() {"NVL-S1", 6D, _Sess}, True))
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinished_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@TransID", "@SessionID"},
                                             New Object() {_PF, "OF-S1", Today, "GC-S1", "OF", _Sess}, True))
        Assert.True(Data.JS_fExecuteNonQuery("OM_rptObjectStoreEnd", New String() {"@Date", "@ObjectID", "@OutputName"}, New Object() {Today, "GC-S1", "OMT"}, True))
        Dim _dt As DataTable = Data.JS_fReturnDataTable("SELECT * FROM [zOMT_OM_tmpObjectStoreEnd]", False)
        Assert.Equal(4D, CDec(_dt.Rows.Cast(Of DataRow).Single()("InvQty")))
    End Sub

    <Fact>
    Public Sub Transfer_PrintsEachLineWithTheOrderThatReceivesIt()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID) VALUES ('PM-T1', 'OM-T1', 'OM')"))
        SaveEntry("PM_spProductionTransfer", "OR", "GC-T1", Today, New String() {"@PMMRowID", "@ItemID", "@InvQty"}, New Object() {"PM-T1", "NVL-T1", 2.5D})
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) SELECT 'OMT-P', 'MRowID', MRowID FROM PM_tblProductionTransfer WHERE ObjectID = 'GC-T1'"))
        Assert.True(Data.JS_fExecuteNonQuery("CZ_rptProductionMR", New String() {"@SessionID", "@OutputName"}, New Object() {"OMT-P", "OMT"}, True))
        Dim _Row As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zOMT_CZ_tmpProductionMR]").Rows.Cast(Of DataRow).Single()
        Assert.Equal("OM-T1", _Row("PMID"))
        Assert.Equal(2.5D, CDec(_Row("InvQty")))
    End Sub

    ''' <summary>An order PM-R1 of 10 TP-R1 for GC-R1 using 5 NVL-R1 and 1 NVL-R2 (no colour), as the calculation stores it.</summary>
    Private Shared Sub SaveOrder()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, TransID, ObjectID) VALUES ('PM-R1', 'OM-R1', 'OM', 'GC-R1')"))
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty) VALUES ('PMF-R1', 'PM-R1', 'TP-R1', 10)"))
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO PM_tblProductionOrderM (RowID, MRowID, PMFRowID, MItemID, InvQty, iRow) VALUES ('PMM-R1', 'PM-R1', 'PMF-R1', 'NVL-R1', 5, 1), ('PMM-R2', 'PM-R1', 'PMF-R1', 'NVL-R2', 1, 2)"))
    End Sub

    ''' <summary>Stages a line of TP-R1 from order line PMF-R1 and returns the session.</summary>
    Private Shared Function StageF(ByVal _RowID As String, ByVal _Qty As Decimal) As String
        Dim _Sess As String = Funs.JS_NewID()
        Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinishedFTmp_Save", New String() {"@SRowID", "@PMMRowID", "@PMFRowID", "@FItemID", "@InvQty", "@SessionID"},
                                             New Object() {_RowID, "PM-R1", "PMF-R1", "TP-R1", _Qty, _Sess}, True))
        Return _Sess
    End Function

    <Fact>
    Public Sub Return_OffersWhatWasReceivedLessReturnedReopensItAndTakesBackItsMaterialsByProductLine()
        SaveOrder()
        For Each _Doc In {New Object() {"OF", 0, 6D}, New Object() {"OT", 1, 2D}}
            Assert.True(Data.JS_fExecuteNonQuery("PM_spProductionFinished_Save", New String() {"@MRowID", "@DocumentID", "@DocumentDate", "@ObjectID", "@TransID", "@IsOT", "@SessionID"},
                                                 New Object() {Funs.JS_NewID(), _Doc(0) & "-R1", Today, "GC-R1", _Doc(0), _Doc(1), StageF(Funs.JS_NewID(), _Doc(2))}, True))
        Next
        ' The return's picker proposes the 6 received less the 2 returned.
        Dim _Pick As New OM_frmProcessingReturnOM
        Dim _SP As String = _Pick.GetType().GetMethod("DetailFName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Pick, Nothing)
        Assert.Equal(4D, CDec(Data.JS_fReturnDataTable(_SP, New String() {"@MRowID", "@TransID"}, New Object() {"PM-R1", ""}, True).Rows(0)("InvQtyRM")))
        ' The order's receipt picker counts the returned goods as still to receive: 10 - 6 + 2.
        Assert.Equal(6D, CDec(Data.JS_fReturnDataTable("PM_spProductionOrderF_Load", New String() {"@MRowID", "@TransID"}, New Object() {"PM-R1", ""}, True).Rows(0)("InvQtyRM")))
        ' Returning 5 more is over what was received; 4 is not.
        Assert.Equal(1, Data.JS_fReturnDataTable("OM_spProcessingReturnF_OverOF", New String() {"@MRowID", "@SessionID"}, New Object() {"", StageF("OTF-R5", 5D)}, True).Rows.Count)
        Dim _Sess As String = StageF("OTF-R4", 4D)
        Assert.Equal(0, Data.JS_fReturnDataTable("OM_spProcessingReturnF_OverOF", New String() {"@MRowID", "@SessionID"}, New Object() {"", _Sess}, True).Rows.Count)
        ' Each material comes back under the product line it belongs to (PFFRowID), in the product's share.
        Dim _M As DataRow = Data.JS_fReturnDataTable("OM_spProcessingReturnM_Calc", New String() {"@MRowID", "@SessionID"}, New Object() {"", _Sess}, True).Select("MItemID = 'NVL-R1'").Single()
        Assert.Equal("OTF-R4", _M("PFFRowID"))
        Assert.Equal(2D, CDec(_M("InvQty")))
    End Sub

    <Fact>
    Public Sub TransferPick_ListsTheOrdersLinesOfTheTransferredMaterialOnly()
        If Data.JS_fReturnDataTable("SELECT MRowID FROM PM_tblProductionOrder WHERE MRowID = 'PM-R1'", False).Rows.Count = 0 Then SaveOrder()
        Dim _Pick As New OM_frmProcessingTransferOM2 With {.MItemID = "NVL-R2", .MColorID = "", .MItemSize = 0}
        _Pick.GetType().GetMethod("LoadDetail", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(_Pick, New Object() {"PM-R1"})
        Dim _Lines As BindingSource = _Pick.GetType().GetField("bds2", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_Pick)
        Assert.Equal("PMM-R2", CType(_Lines.Cast(Of DataRowView).Single()("RowID"), String))
    End Sub

End Class
