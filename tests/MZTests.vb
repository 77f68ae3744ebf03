Imports System.Reflection
Imports System.Windows.Forms
Imports Cyvotor.FR
Imports Cyvotor.Libs
Imports Cyvotor.MZ
Imports Xunit

''' <summary>
''' The rules of 012_CyvotorMZ that hold before anything is saved: a cost centre's allocation map
''' (MZ_frmJobMap) needs a ratio on each child centre, and a centre is never its own child.
''' </summary>
Public Class MZTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    <Fact>
    Public Sub JobMap_EachChildNeedsARatioAndIsNotItsOwnParent()
        Using _Form As New MZ_frmJobMap
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim _Map As New DataTable
            _Map.Columns.Add("JobIDC", GetType(String)) : _Map.Columns.Add("JobName", GetType(String))
            _Map.Columns.Add("Ratio", GetType(Decimal))
            _Map.Rows.Add("J2", "Xưởng 2", 0.4D) : _Map.Rows.Add("J3", "Xưởng 3", 0.6D)
            ' The spare blank row that RowAdd keeps at the end is not checked.
            _Map.Rows.Add(DBNull.Value, DBNull.Value, 0D)
            Dim _Grid As JS_Grid = GetType(MZ_frmJobMap).GetProperty("dgvDetail", _Flags).GetValue(_Form, Nothing)
            _Grid.DataSource = _Map
            _Form.CreateControl()
            CType(GetType(MZ_frmJobMap).GetProperty("txtJobIDP", _Flags).GetValue(_Form, Nothing), Control).Text = "J1"
            Dim _BefSave As MethodInfo = GetType(MZ_frmJobMap).GetMethod("BefSave", _Flags)
            Assert.True(CBool(_BefSave.Invoke(_Form, Nothing)))

            _Map.Rows(1)("Ratio") = 0D
            _Map.Rows(0)("JobIDC") = "J1"
            Assert.False(CBool(_BefSave.Invoke(_Form, Nothing)))
            Assert.NotEqual("", _Grid.Item("Ratio", 1).ErrorText)
            Assert.NotEqual("", _Grid.Item("JobIDC", 0).ErrorText)

            ' A child centre whose ratio cell was cleared is flagged by Lưu's check, not a cast error.
            _Map.Rows(0)("JobIDC") = "J2" : _Map.Rows(1)("Ratio") = DBNull.Value
            Assert.False(CBool(_BefSave.Invoke(_Form, Nothing)))
            Assert.Equal("", _Grid.Item("Ratio", 0).ErrorText)
            Assert.NotEqual("", _Grid.Item("Ratio", 1).ErrorText)
        End Using
    End Sub
End Class

''' <summary>
''' 012_CyvotorMZ's costing runs against the SQL Server stand-in, through MZ_frmCostRun as its menu items open it: the
''' mixed method spreads a cost centre's period cost over its products and gives their receipts the unit cost; the
''' checking lists what the run lacks.
''' </summary>
Public Class MZCostTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01" : Common.JS_IsAdmin = True
    End Sub

    ''' <summary>The run of @_Form for the period of _Date (15/12/2026) over every branch, as its Thực hiện button starts it.</summary>
    Private Shared Function Run(ByVal _Form As MZ_frmCostRun, Optional ByVal _Date As Date = #12/15/2026#) As DataTable
        Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        _Form.CreateControl()
        Dim _Period As Object = GetType(MZ_frmCostRun).GetProperty("AP_PeriodDate1", _Flags).GetValue(_Form, Nothing)
        _Period.Date1 = _Date : _Period.Date2 = _Date
        QCCheckingTests.Picked(_Form.RowID, "BranchID", "%")
        Return GetType(MZ_frmCostRun).GetMethod("RunSP", _Flags).Invoke(_Form, Nothing)
    End Function

    <Fact>
    Public Sub MixedMethod_SpreadsTheCostByFactorAndCostsTheReceipts_AndCheckingNamesTheMissingNorms()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES " &
            "('E1', 'XK01', '2026-12-05', 'IE', 'CN01'), ('I1', 'NK01', '2026-12-20', 'II', 'CN01'); " &
            "INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, InvQty, CostAmt, JobID) VALUES ('E1a', 'E1', 'VL1', 100, 1000000, 'X1'), " &
            "('I1a', 'I1', 'SPA', 10, 0, 'X1'), ('I1b', 'I1', 'SPB', 5, 0, 'X1'); " &
            "INSERT INTO GJ_tblJournalEntry (MRowID, DocumentID, DocumentDate, TransID, PeriodID, BranchID) VALUES ('G1', 'PK01', '2026-12-31', 'GJ', '2026/12', 'CN01'); " &
            "INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, Debit, JobID) VALUES ('G1a', 'G1', '6221', 500000, 'X1'), ('G1b', 'G1', '6271', 200000, 'X1'); " &
            "INSERT INTO MZ_tblStdFactor (PeriodID, BranchID, ItemID, JobID, Factor) VALUES ('2026/12', 'CN01', 'SPA', 'X1', 1), ('2026/12', 'CN01', 'SPB', 'X1', 2); " &
            "INSERT INTO MZ_tblUnFinished (PeriodID, BranchID, ItemID, JobID, Amount) VALUES ('2026/12', 'CN01', 'SPA', 'X1', 100000)"))
        Using _Form As New MZ_frmMixedMethod
            Assert.Equal(0, Run(_Form).Rows.Count)
        End Using
        ' 900,000 of materials (issued less work in progress) and 700,000 of labour and overheads, half each: 10 of A weigh as 5 of B at factor 2.
        Dim _Cost As DataTable = Data.JS_fReturnDataTable("SELECT ItemID, Amount, UnitCost FROM MZ_tblCost WHERE Method = 'C' ORDER BY ItemID", False)
        Assert.Equal(800000D, CDec(_Cost.Rows(0)("Amount")))
        Assert.Equal(80000D, CDec(_Cost.Rows(0)("UnitCost")))
        Assert.Equal(160000D, CDec(_Cost.Rows(1)("UnitCost")))
        Assert.Equal(800000D, CDec(Data.JS_fReturnDataTable("SELECT CostAmt FROM IV_tblIEInventoryDetail WHERE RowID = 'I1b'", False).Rows(0)(0)))
        Using _Form As New MZ_frmChecking
            Dim _Missing As DataTable = Run(_Form)
            Assert.Equal(2, _Missing.Rows.Count)
            Assert.Equal("SPA", _Missing.Rows(0)("ItemID"))
        End Using
    End Sub

    <Fact>
    Public Sub MixedMethod_CostsAnOrdersFinishedGoodsFromItsIssuesLessReturns_AndMY05ListsThem()
        ' VL-P bought at 50,000; the order LSX-P issued 4 (ME) and took 1 back (MI); 5 of TP-P received (PF) in cost centre XP.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('P0', 'NK-P0', '2026-11-02', 'II', 'CN01'); " &
            "INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, InvQty, CostAmt) VALUES ('P0a', 'P0', 'VL-P', 10, 500000); " &
            "INSERT INTO PM_tblProductionMExport (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('P1', 'PX-P1', '2026-11-05', 'ME', 'CN01'); " &
            "INSERT INTO PM_tblProductionMExportDetail (RowID, MRowID, PMMRowID, ItemID, InvQty) VALUES ('P1a', 'P1', 'LSX-P', 'VL-P', 4); " &
            "INSERT INTO PM_tblProductionMImport (MRowID, DocumentID, DocumentDate, TransID, BranchID) VALUES ('P2', 'PN-P2', '2026-11-06', 'MI', 'CN01'); " &
            "INSERT INTO PM_tblProductionMImportDetail (RowID, MRowID, PMMRowID, ItemID, InvQty) VALUES ('P2a', 'P2', 'LSX-P', 'VL-P', 1); " &
            "INSERT INTO PM_tblProductionFinished (MRowID, DocumentID, DocumentDate, TransID, BranchID, JobID) VALUES ('P3', 'PF-P3', '2026-11-20', 'PF', 'CN01', 'XP'); " &
            "INSERT INTO PM_tblProductionFinishedF (RowID, MRowID, PMMRowID, FItemID, InvQty) VALUES ('P3a', 'P3', 'LSX-P', 'TP-P', 5); " &
            "INSERT INTO CF_tblItemGrpList (ItemGrpID, ItemGrpName) VALUES ('TP', 'TP'); INSERT INTO CF_tblItemList (ItemID, ItemName, ItemGrpID) VALUES ('TP-P', 'TP-P', 'TP')"))
        Using _Form As New MZ_frmMixedMethod
            Assert.Equal(0, Run(_Form, #11/15/2026#).Rows.Count)
        End Using
        ' The 3 used at 50,000 make the 5 received cost 150,000, 30,000 each.
        Dim _PF As DataRow = Data.JS_fReturnDataTable("SELECT InvCost, CostAmt FROM PM_tblProductionFinishedF WHERE RowID = 'P3a'", False).Rows(0)
        Assert.Equal(New Decimal() {30000D, 150000D}, New Decimal() {CDec(_PF("InvCost")), CDec(_PF("CostAmt"))})
        Dim _Session As String = Funs.JS_NewID()
        QCCheckingTests.Picked(_Session, "BranchID", "%") : QCCheckingTests.Picked(_Session, "ItemGrpID", "%")
        Assert.True(Data.JS_fExecuteNonQuery("MZ_rptFinished", {"@SessionID", "@PeriodID", "@OutputName"}, {_Session, "2026/11", "MZT"}, True))
        Dim _MY05 As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zMZT_MZ_tmpFinished]", False).Rows.Cast(Of DataRow).Single()
        Assert.Equal("PF-P3 XP 150000", String.Format("{0} {1} {2:0}", _MY05("DocumentID"), _MY05("JobID"), _MY05("CostAmt")))
    End Sub

    <Fact>
    Public Sub CostReports_ListTheProductsOfNoItemGroupWhenEveryGroupIsPicked()
        ' TP-G has no item group; 'Tất cả Nhóm hàng' picks every group (none in a new database), and MY01 still lists it.
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CF_tblItemList (ItemID, ItemName) VALUES ('TP-G', 'TP-G'); " &
            "INSERT INTO MZ_tblCost (PeriodID, BranchID, iData, Method, JobID, ItemID, InvQty, Amount, UnitCost) VALUES ('2026/10', 'CN01', 1, 'C', 'XG', 'TP-G', 10, 350000, 35000)"))
        Dim _Session As String = Funs.JS_NewID()
        QCCheckingTests.Picked(_Session, "BranchID", "%") : QCCheckingTests.Picked(_Session, "ItemGrpID", "%")
        Assert.True(Data.JS_fExecuteNonQuery("MZ_rptMixedMethodTrial", {"@SessionID", "@PeriodID", "@OutputName"}, {_Session, "2026/10", "MZG"}, True))
        Dim _MY01 As DataRow = Data.JS_fReturnDataTable("SELECT * FROM [zMZG_MZ_tmpMixedMethodTrial]", False).Rows.Cast(Of DataRow).Single()
        Assert.Equal("TP-G 35000", String.Format("{0} {1:0}", _MY01("ItemID"), _MY01("UnitCost")))
    End Sub

    <Fact>
    Public Sub StandardCostReport_PrintOpensThePreviewOfMY08()
        Dim _Before As List(Of FR_frmFRViewer) = Application.OpenForms.OfType(Of FR_frmFRViewer)().ToList()
        Common.JS_IsDesignMode = False
        Try
            Using _Form As MZ_rptBomCost = FATests.Open(Of MZ_rptBomCost)("MY08")
                FATests.Press(_Form, "JS_ActionBar1_PrintClick")
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
        Dim _Viewers As List(Of FR_frmFRViewer) = Application.OpenForms.OfType(Of FR_frmFRViewer)().Except(_Before).ToList()
        _Viewers.ForEach(Sub(v) v.Close())
        Assert.Equal("MY08", _Viewers.Single().FR_Info.ReportID)
    End Sub
End Class
