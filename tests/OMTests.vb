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

End Class
