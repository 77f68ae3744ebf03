Imports Cyvotor.Libs
Imports Cyvotor.SVR
Imports Xunit

''' <summary>
''' The server's job engine (006, which the scheduler 004 and the service run) against the SQL Server stand-in: the
''' daily job's balances from the saved documents, and the states and alerts the start page and the lists show.
''' </summary>
Public Class SVRTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this setup runs again before every test
    ''' against the fixture's shared store.
    ''' </summary>
    Public Sub New(ByVal _Fixture As SqlServerFixture)
        ' A connection path written with the |DataDirectory| token resolves to the fixture's
        ' folder.
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        ' The test stops here unless the connection call returns 0.
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        ' The code under test reads the current user and branch from these shared fields, so they
        ' are set before anything runs.
        Common.JS_UserID = "ADMIN" : Common.JS_BranchID = "CN01"
    End Sub

    ''' <summary>
    ''' Flattens a query result into one string: columns joined with commas, rows with semicolons.
    ''' An empty result gives an empty string.
    ''' </summary>
    Private Shared Function Rows(ByVal _SQL As String) As String
        Return String.Join(";", Data.JS_fReturnDataTable(_SQL, False).AsEnumerable().Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    <Fact>
    Public Sub DailyPass_ComputesCashAndStockBalancesFromTheSavedDocuments()
        ' Cash is a 500 receipt less a 200 payment, 300. Stock is 100 in less 30 out, 70. Clearing
        ' NextDate makes the daily job due at once.
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO CB_tblPRVoucher (MRowID, DocumentID, DocumentDate, TransID, CashAcctID, OrglID, OrglAmt, BaseAmt) VALUES " &
            "('V1', 'PT1', '2026-12-01', 'RV', '1111', 'VND', 500, 500), ('V2', 'PC1', '2026-12-02', 'PV', '1111', 'VND', 200, 200); " &
            "INSERT INTO IV_tblIEInventory (MRowID, DocumentID, DocumentDate, TransID) VALUES ('I1', 'NK1', '2026-12-01', 'II'), ('I2', 'XK1', '2026-12-02', 'IE'); " &
            "INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, StoreID, InvQty) VALUES ('D1', 'I1', 'H01', 'K01', 100), ('D2', 'I2', 'H01', 'K01', 30); " &
            "UPDATE AP_tblCyvotorSVR SET NextDate = NULL"))
        ' Runs the engine once, synchronously, before the balances are read.
        Call New DatabaseRunner().Exec()
        Assert.Equal("1111,VND,300.0000,300.0000", Rows("SELECT AccountID, OrglID, OrglBal, BaseBal FROM CB_tblCashBal"))
        Assert.Equal("K01,H01,70.0000", Rows("SELECT StoreID, ItemID, InvQty FROM IV_tblInventoryBal"))
        ' A set LastDate shows the daily job recorded its run.
        Assert.NotEqual("", Data.JS_fReturn1Value("SELECT LastDate FROM AP_tblCyvotorSVR WHERE (MRowID='DAILY')", False))
    End Sub

    <Fact>
    Public Sub StateSteps_MarkWhatWasDoneWhatFallsDueAndTheAlerts()
        ' SO1 is half delivered, overdue and waiting for approval; SO2 delivered in full; SO3 due in two days; the
        ' production order is due today with its materials not issued; the closed one stays out of the alerts.
        Assert.True(Data.JS_fExecuteNonQuery(
            "INSERT INTO SI_tblSellingOrder (MRowID, DocumentID, DocumentDate, TransID, iApp) VALUES ('SO1', 'DH1', '2026-12-01', 'SO', 1), " &
            "('SO2', 'DH2', '2026-12-02', 'SO', 2), ('SO3', 'DH3', '2026-12-03', 'SO', 2); " &
            "INSERT INTO SI_tblSellingOrderDetail (RowID, MRowID, ItemID, InvQty, Date2) VALUES ('L1', 'SO1', 'H01', 10, DATEADD(DAY, -2, GETDATE())), " &
            "('L2', 'SO2', 'H01', 4, DATEADD(DAY, -1, GETDATE())), ('L3', 'SO3', 'H01', 5, DATEADD(DAY, 2, GETDATE())); " &
            "INSERT INTO SI_tblSellingItem (MRowID, DocumentID, TransID) VALUES ('B1', 'BH1', 'SI'); " &
            "INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, SOMRowID, ItemID, InvQty) VALUES ('BL1', 'B1', 'SO1', 'H01', 4), ('BL2', 'B1', 'SO2', 'H01', 4); " &
            "INSERT INTO PM_tblProductionOrder (MRowID, DocumentID, DocumentDate, TransID, IsClosed) VALUES ('PM1', 'LSX1', '2026-12-01', 'PM', 0), ('PM2', 'LSX2', '2026-12-01', 'PM', 1); " &
            "INSERT INTO PM_tblProductionOrderF (RowID, MRowID, FItemID, InvQty, Date2) VALUES ('F1', 'PM1', 'H01', 5, GETDATE()), ('F2', 'PM2', 'H01', 5, GETDATE()); " &
            "INSERT INTO PM_tblProductionOrderM (RowID, MRowID, MItemID, InvQty, Date1) VALUES ('M1', 'PM1', 'V01', 8, GETDATE()); " &
            "INSERT INTO AP_tblCyvotorSVR (MRowID, iInterval) VALUES ('STATE', 60); " &
            "INSERT INTO AP_tblCyvotorSVRDetail (RowID, MRowID, Ordinal, [SQL], iExec) VALUES ('S1', 'STATE', 1, 'STATUS', 0), ('S2', 'STATE', 2, 'DUE', 0), ('S3', 'STATE', 3, 'ALERT', 0)"))
        ' Runs only the STATE job, whose three steps are ordered by Ordinal: STATUS, DUE, then
        ' ALERT.
        Call New JS_SVRD With {.MRowID = "STATE"}.Exec()
        ' The status follows from the billed quantity. SO1 has 4 of 10 billed, giving 1. SO2 has 4
        ' of 4, giving 2. SO3 has nothing billed, giving 0.
        Assert.Equal("SO1,1,5;SO2,2,8;SO3,0,2", Rows("SELECT MRowID, iStatus, iSODue FROM SI_tblSellingOrder ORDER BY MRowID"))
        Assert.Equal("PM1,4;PM2,9", Rows("SELECT MRowID, iPMDue FROM PM_tblProductionOrder ORDER BY MRowID"))
        ' Neither the closed PM2 nor the fully delivered SO2 shows in any alert. SO1 appears at
        ' two levels, and PM1 at two levels.
        Assert.Equal("PM,2,LSX1;PM,8,LSX1;SO,1,DH1;SO,3,DH3;SO,4,DH1",
                     Rows("SELECT AlertID, iLevel, DocumentID FROM UT_tblAlertLog ORDER BY AlertID, iLevel"))
    End Sub
End Class
