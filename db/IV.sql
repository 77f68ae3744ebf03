-- IV: inventory (014): the setup Libs JS_IVSetup reads, stock documents (imports, exports, transfers, requests,
-- confirmations), stock taking, safety stock, lots and the balances.

CREATE TABLE IV_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    InvForm nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    StdUMID nvarchar(50) NULL,
    IsAllowTE bit NOT NULL DEFAULT 0,
    IsAllowTI bit NOT NULL DEFAULT 0,
    IsConfirmIT bit NOT NULL DEFAULT 0,
    IsIM bit NOT NULL DEFAULT 0,
    IsCalcAVG bit NOT NULL DEFAULT 0,
    IsAlerts bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE IV_spSetup_Save @InvForm nvarchar(50), @InvSeri nvarchar(50), @StdUMID nvarchar(50), @IsAllowTE bit, @IsAllowTI bit,
    @IsConfirmIT bit, @IsIM bit, @IsCalcAVG bit, @IsAlerts bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM IV_tblSetup WHERE IsActive = 1) INSERT INTO IV_tblSetup (IsActive) VALUES (1)
    UPDATE IV_tblSetup SET InvForm = @InvForm, InvSeri = @InvSeri, StdUMID = @StdUMID, IsAllowTE = @IsAllowTE, IsAllowTI = @IsAllowTI,
        IsConfirmIT = @IsConfirmIT, IsIM = @IsIM, IsCalcAVG = @IsCalcAVG, IsAlerts = @IsAlerts, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO

-- Stock documents keep their header and lines in one table each; the screens' clauses name the document G (the
-- journal header) or V, and both name the same row where a screen uses both. Lines come back with the item's name,
-- units and switches and the colour's size.
-- Imports (II) and exports (IE).
CREATE TABLE IV_tblIEInventory (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    IRSMRowID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    SystemID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrglID nvarchar(10) NULL,
    ObjectID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    TransporterID nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevTruck nvarchar(50) NULL,
    DevDriver nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsFixedCost bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE IV_tblIEInventoryDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    CostAmt decimal(28, 4) NOT NULL DEFAULT 0,
    InvAcctID nvarchar(50) NULL,
    OffAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE IV_spIEInventory_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM IV_tblIEInventory G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spIEInventoryDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, CONVERT(bit, ISNULL(C.IsDimension, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage FROM IV_tblIEInventoryDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Transfers (IT within a branch; TE out of and TI into another branch, ITBranchID).
CREATE TABLE IV_tblTransferItem (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    IRSMRowID nvarchar(50) NULL,
    TEID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrglID nvarchar(10) NULL,
    ObjectID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ITBranchID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvValue int NOT NULL DEFAULT 0,
    TransporterID nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevTruck nvarchar(50) NULL,
    DevDriver nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsFixedCost bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE IV_tblTransferItemDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    ITMRowID nvarchar(50) NULL,
    ITDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID1 nvarchar(50) NULL,
    StoreID2 nvarchar(50) NULL,
    LocationID1 nvarchar(50) NULL,
    LocationID2 nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    CostAmt decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyExt decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyExt decimal(28, 4) NOT NULL DEFAULT 0,
    InvAcctID1 nvarchar(50) NULL,
    InvAcctID2 nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE IV_spTransferItem_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    -- iStatusTI: what the imports received of an export, 0 nothing, 1 part, 2 all (IV_frmTransferImportTE).
    SET @SQL = 'SELECT G.* FROM (SELECT T.*, CASE WHEN R.InvQty IS NULL THEN 0 WHEN R.InvQty < E.InvQty THEN 1 ELSE 2 END AS iStatusTI '
        + 'FROM IV_tblTransferItem T LEFT JOIN (SELECT MRowID, SUM(InvQty) AS InvQty FROM IV_tblTransferItemDetail GROUP BY MRowID) E ON E.MRowID = T.MRowID '
        + 'LEFT JOIN (SELECT ITMRowID, SUM(InvQty) AS InvQty FROM IV_tblTransferItemDetail GROUP BY ITMRowID) R ON R.ITMRowID = T.MRowID) G'
        + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spTransferItemDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    -- 'TI' (IV_frmTransferImportTE) reads the lines of the export @MRowID still to be received, each tied to its export line.
    IF @TransID = 'TI'
        SELECT D.*, CONVERT(bit, 0) AS Selected, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID,
            CONVERT(bit, ISNULL(C.IsDimension, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage, D.StoreID1 AS StoreID, D.InvAcctID1 AS InvAcctID,
            D.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R WHERE R.ITDRowID = D.RowID), 0) AS InvQtyRM
        FROM IV_tblTransferItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID
        WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
    ELSE
        SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID,
            CONVERT(bit, ISNULL(C.IsDimension, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage, D.StoreID1 AS StoreID, D.InvAcctID1 AS InvAcctID,
            D.InvQty AS InvQtyRM
        FROM IV_tblTransferItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID
        WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Combinations (IC): lines taken out (IsImport 0) and put in (1).
CREATE TABLE IV_tblCombine (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrglID nvarchar(10) NULL,
    ObjectID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevTruck nvarchar(50) NULL,
    DevDriver nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsFixedCost bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE IV_tblCombineDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    CostAmt decimal(28, 4) NOT NULL DEFAULT 0,
    InvAcctID nvarchar(50) NULL,
    OffsetID int NOT NULL DEFAULT 0,
    IsImport bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE IV_spCombine_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM IV_tblCombine G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spCombineDetail_Load @MRowID nvarchar(50), @IsImport bit = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, CONVERT(bit, ISNULL(C.IsDimension, 0)) AS IsDimension,
        ISNULL(C.Acreage, 0) AS Acreage
    FROM IV_tblCombineDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID
    WHERE (D.MRowID = @MRowID) AND (@IsImport IS NULL OR D.IsImport = @IsImport) ORDER BY D.iRow
GO
-- Stock requests (IR to import, IS to export; RQTransID/IVTransID: the document asked and the one that serves it), the
-- trucks booked for them; alias V.
CREATE TABLE IV_tblIERequired (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    ExpectDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    RQTransID nvarchar(50) NULL,
    IVTransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE IV_tblIERequiredDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    POMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    RQDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PMFQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE IV_tblIERequiredTruck (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    TransporterID nvarchar(50) NULL,
    TransDate datetime NULL,
    Hour1 int NOT NULL DEFAULT 0,
    Hour2 int NOT NULL DEFAULT 0,
    Minute1 int NOT NULL DEFAULT 0,
    Minute2 int NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE IV_spIERequired_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT V.* FROM IV_tblIERequired V' + dbo.AP_fWhere(@Where, '',
        'V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY V.DocumentDate, V.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spIERequiredDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM IV_tblIERequiredDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE IV_spIERequiredTruck_Load @MRowID nvarchar(50)
AS
    SELECT T.*, C.TransporterName, C.Driver, C.RegisterNo FROM IV_tblIERequiredTruck T LEFT JOIN CF_tblTransporterList C ON C.TransporterID = T.TransporterID WHERE (T.MRowID = @MRowID) ORDER BY T.TransDate
GO
CREATE PROCEDURE IV_spIERequiredTruck_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.ExpectDate, V.BranchID, V.ObjectID, T.TransporterID, C.TransporterName, T.TransDate, '
        + 'T.Hour1, T.Minute1, T.Hour2, T.Minute2, T.Remarks FROM IV_tblIERequiredTruck T INNER JOIN IV_tblIERequired V ON V.MRowID = T.MRowID '
        + 'LEFT JOIN CF_tblTransporterList C ON C.TransporterID = T.TransporterID'
        + dbo.AP_fWhere(@Where, '', 'V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY T.TransDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- Stock taking (IST): the counted and the book quantities; alias V.
CREATE TABLE IV_tblStockTaking (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE IV_tblStockTakingDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    LocationID nvarchar(50) NULL,
    InvQtyBal decimal(28, 4) NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE IV_spStockTaking_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT V.* FROM IV_tblStockTaking V' + dbo.AP_fWhere(@Where, '',
        'V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY V.DocumentDate, V.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spStockTakingDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.InvQty-D.InvQtyBal AS InvQtyDiff FROM IV_tblStockTakingDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Confirmations of exports (IME) and imports (IMI) by the store: the quantities counted with lots and serials.
CREATE TABLE IV_tblIEConfirm (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    ConfirmDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MenuID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    DevNumber nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevDriver nvarchar(50) NULL,
    DevTruck nvarchar(50) NULL,
    DevMobile nvarchar(50) NULL,
    DevLicense nvarchar(50) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsFixedCost bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE IV_tblIEConfirmDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    IVRowID nvarchar(50) NULL,
    InvAcctID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    LotID nvarchar(50) NULL,
    ItemLot nvarchar(50) NULL,
    ItemSeri nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyIV decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    IsImport bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE IV_spIEConfirmDetail_Load @MRowID nvarchar(50), @IsImport bit = NULL
AS
    SELECT D.*, CONVERT(decimal(28, 6), CASE WHEN D.InvQty = 0 THEN 1 ELSE D.VolQty / D.InvQty END) AS Factor, I.ItemName, I.InvUMID, I.VolUMID,
        I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, ISNULL(S.IsLocation, 0) AS IsLocation, I.IsLot, I.IsSeri
    FROM IV_tblIEConfirmDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID
    WHERE (D.MRowID = @MRowID) AND (@IsImport IS NULL OR D.IsImport = @IsImport) ORDER BY D.iRow
GO
-- Safety stock by store and item (ISS).
CREATE TABLE IV_tblSafetyStock (
    StoreID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    InvQtyMin decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyMax decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (StoreID, ItemID)
)
GO
CREATE PROCEDURE IV_spSafetyStock_Load
AS
    SELECT S.StoreID, S.ItemID, I.ItemName, I.InvUMID, S.InvQtyMin, S.InvQtyMax FROM IV_tblSafetyStock S LEFT JOIN CF_tblItemList I ON I.ItemID = S.ItemID
    ORDER BY S.StoreID, S.ItemID
GO
-- Lots of imported items (IML): alias L.
CREATE TABLE IM_tblItemLot (
    LotID nvarchar(50) NOT NULL PRIMARY KEY,
    ItemLot nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    ImpDate datetime NULL,
    DueDate datetime NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE IM_spItemLot_Find @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
    EXEC ('SELECT L.*, I.ItemName, I.InvUMID FROM IM_tblItemLot L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID' + ISNULL(@Where, '') + ' ORDER BY L.ImpDate')
GO
-- The offset account each inventory account is scaled or cleared against (IV_frmInventoryAVG).
CREATE TABLE IV_tblInventoryAVGSetup (
    InvAcctID nvarchar(50) NOT NULL PRIMARY KEY,
    OffAcctID nvarchar(50) NULL
)
GO
CREATE PROCEDURE IV_spInventoryAVGSetup_Load
AS
    SELECT A.AccountID AS InvAcctID, A.AccountName, S.OffAcctID
    FROM CF_tblAccountList A LEFT JOIN IV_tblInventoryAVGSetup S ON S.InvAcctID = A.AccountID
    WHERE (A.IsInv = 1) AND (A.IsParent = 0) ORDER BY A.AccountID
GO
-- The stock of a store by location on @DateBal, from the imports and exports (IV_frmLocationBal).
CREATE PROCEDURE IV_spLocationBal_Load @StoreID nvarchar(50), @DateBal datetime
AS
    SELECT D.LocationID, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize,
        SUM(CASE WHEN G.TransID = 'II' THEN D.InvQty ELSE -D.InvQty END) AS InvQty
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (D.StoreID = @StoreID) AND (G.DocumentDate <= @DateBal)
    GROUP BY D.LocationID, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize
    ORDER BY D.LocationID, D.ItemID
GO

------------------------------------------------------------------------------------------------------------------------
-- The stock vouchers' jobs. A screen stages its lines under @SessionID (…DetailTmp_Save, one call a line), then the
-- header procedure writes the document, moves the staged lines in and posts the document to the journal
-- (GJ_tblJournalEntry, …Detail: the inventory account against the offset account, at the lines' cost).
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE IV_tblIEInventoryDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    PkgQty decimal(28, 4) NULL,
    InvCost decimal(28, 4) NULL,
    VolCost decimal(28, 4) NULL,
    CostAmt decimal(28, 4) NULL,
    InvAcctID nvarchar(50) NULL,
    OffAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE IV_spIEInventoryDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @PPMRowID nvarchar(50), @PMMRowID nvarchar(50),
    @PMFRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50), @LocationID nvarchar(50),
    @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @PkgQty decimal(28, 4), @InvCost decimal(28, 4),
    @VolCost decimal(28, 4), @CostAmt decimal(28, 4), @InvAcctID nvarchar(50), @OffAcctID nvarchar(50), @JobID nvarchar(50),
    @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblIEInventoryDetailTmp (SessionID, RowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, ItemID, ColorID, ItemSize, StoreID,
        LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @PPMRowID, @PMMRowID, @PMFRowID, @ItemID, @ColorID, @ItemSize, @StoreID, @LocationID, @Factor,
        @InvQty, @VolQty, @PkgQty, @InvCost, @VolCost, @CostAmt, @InvAcctID, @OffAcctID, @JobID, @CostID, @ACode1ID, @ACode2ID, @ACode3ID,
        @ACode4ID, @ACode5ID, @Remarks, @iRow)
GO
CREATE PROCEDURE IV_spIEInventory_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @OrglID nvarchar(10), @ObjectID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50),
    @TransporterID nvarchar(50), @IRSMRowID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250),
    @DevReceiver nvarchar(250), @DevTruck nvarchar(50), @DevDriver nvarchar(50), @iData tinyint, @iApp tinyint, @iStatus tinyint,
    @IsFixedCost bit, @AutomaticText nvarchar(500), @SystemID nvarchar(50), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM IV_tblIEInventory WHERE MRowID = @MRowID)
        INSERT INTO IV_tblIEInventory (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE IV_tblIEInventory SET StampID = CONVERT(nvarchar(50), NEWID()), IRSMRowID = @IRSMRowID, DocumentID = @DocumentID,
        DocumentDate = @DocumentDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, SystemID = @SystemID,
        MemoVN = @MemoVN, MemoEG = @MemoEG, OrglID = @OrglID, ObjectID = @ObjectID, ProfileID = @ProfileID, BranchID = @BranchID,
        TransporterID = @TransporterID, DevName = @DevName, DevAddress = @DevAddress, DevShipper = @DevShipper, DevReceiver = @DevReceiver,
        DevTruck = @DevTruck, DevDriver = @DevDriver, AutomaticText = @AutomaticText, iData = @iData, iApp = @iApp, iStatus = @iStatus,
        IsFixedCost = @IsFixedCost
    WHERE MRowID = @MRowID
    DELETE FROM IV_tblIEInventoryDetail WHERE MRowID = @MRowID
    INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, ItemID, ColorID, ItemSize, StoreID, LocationID,
        Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID,
        ACode5ID, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, ItemID, ColorID, ISNULL(ItemSize, 0),
        StoreID, LocationID, ISNULL(Factor, 1), ISNULL(InvQty, 0), ISNULL(VolQty, 0), ISNULL(PkgQty, 0), ISNULL(InvCost, 0), ISNULL(VolCost, 0),
        ISNULL(CostAmt, 0), InvAcctID, OffAcctID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, ISNULL(iRow, 0)
    FROM IV_tblIEInventoryDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM IV_tblIEInventoryDetailTmp WHERE SessionID = @SessionID
    EXEC IV_spIEInventory_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE IV_spIEInventory_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblIEInventoryDetail WHERE MRowID = @MRowID
    DELETE FROM IV_tblIEInventory WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
END
GO
-- Journal of the imports and exports dated @Date1..@Date2 (MRowID LIKE @MRowID): each line debits the inventory account
-- and credits the offset account for an import (II), the other way round for an export; @iPost 0 only takes them out.
-- The vouchers a purchase, return or delivery keeps under its own id (SystemID naming it) are posted by that document.
CREATE PROCEDURE IV_spIEInventory_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID INTO #doc FROM IV_tblIEInventory WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate BETWEEN @Date1 AND @Date2)
        AND ISNULL(SystemID, '') IN ('', 'AVG')
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #doc)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #doc)
    IF ISNULL(@iPost, 1) = 0 RETURN
    INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, SystemID, ProfileID, ObjectID, OrglID,
        MemoVN, MemoEG, AutomaticText, iData, iApp, iStatus, IsPosted, IsLocked, IsClosed, CreatorID)
    SELECT G.MRowID, G.StampID, ISNULL(G.DocumentID, ''), G.DocumentDate, G.TransID, G.PeriodID, G.BranchID, G.SystemID, G.ProfileID, G.ObjectID,
        G.OrglID, G.MemoVN, G.MemoEG, G.AutomaticText, G.iData, G.iApp, G.iStatus, 1, G.IsLocked, G.IsClosed, G.CreatorID
    FROM IV_tblIEInventory G WHERE G.MRowID IN (SELECT MRowID FROM #doc)
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), D.MRowID, CASE WHEN G.TransID = 'II' THEN D.InvAcctID ELSE D.OffAcctID END,
        CASE WHEN G.TransID = 'II' THEN D.OffAcctID ELSE D.InvAcctID END, G.ObjectID, D.CostAmt, 0, D.JobID, D.CostID, D.ACode1ID, D.ACode2ID,
        D.ACode3ID, D.ACode4ID, D.ACode5ID, G.MemoVN, D.Remarks, D.iRow * 2 - 1
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #doc) AND ISNULL(D.InvAcctID, '') <> '' AND ISNULL(D.OffAcctID, '') <> ''
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), D.MRowID, CASE WHEN G.TransID = 'II' THEN D.OffAcctID ELSE D.InvAcctID END,
        CASE WHEN G.TransID = 'II' THEN D.InvAcctID ELSE D.OffAcctID END, G.ObjectID, 0, D.CostAmt, D.JobID, D.CostID, D.ACode1ID, D.ACode2ID,
        D.ACode3ID, D.ACode4ID, D.ACode5ID, G.MemoVN, D.Remarks, D.iRow * 2
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #doc) AND ISNULL(D.InvAcctID, '') <> '' AND ISNULL(D.OffAcctID, '') <> ''
END
GO
-- Transfers: the staged lines, the document, and its journal (the receiving store's account against the sending one's).
CREATE TABLE IV_tblTransferItemDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    ITMRowID nvarchar(50) NULL,
    ITDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    StoreID1 nvarchar(50) NULL,
    StoreID2 nvarchar(50) NULL,
    LocationID1 nvarchar(50) NULL,
    LocationID2 nvarchar(50) NULL,
    Factor decimal(28, 6) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    PkgQty decimal(28, 4) NULL,
    InvCost decimal(28, 4) NULL,
    VolCost decimal(28, 4) NULL,
    CostAmt decimal(28, 4) NULL,
    InvQtyExt decimal(28, 4) NULL,
    VolQtyExt decimal(28, 4) NULL,
    InvAcctID1 nvarchar(50) NULL,
    InvAcctID2 nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE IV_spTransferItemDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @PPMRowID nvarchar(50), @PMMRowID nvarchar(50),
    @PMFRowID nvarchar(50), @ITMRowID nvarchar(50), @ITDRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @StoreID1 nvarchar(50), @StoreID2 nvarchar(50), @LocationID1 nvarchar(50), @LocationID2 nvarchar(50), @Factor decimal(28, 6),
    @InvQty decimal(28, 4), @VolQty decimal(28, 4), @PkgQty decimal(28, 4), @InvCost decimal(28, 4), @VolCost decimal(28, 4),
    @CostAmt decimal(28, 4), @InvQtyExt decimal(28, 4), @VolQtyExt decimal(28, 4), @InvAcctID1 nvarchar(50), @InvAcctID2 nvarchar(50),
    @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblTransferItemDetailTmp (SessionID, RowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, ITMRowID, ITDRowID, ItemID, ColorID,
        ItemSize, StoreID1, StoreID2, LocationID1, LocationID2, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvQtyExt, VolQtyExt,
        InvAcctID1, InvAcctID2, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @PPMRowID, @PMMRowID, @PMFRowID, @ITMRowID, @ITDRowID, @ItemID, @ColorID, @ItemSize, @StoreID1,
        @StoreID2, @LocationID1, @LocationID2, @Factor, @InvQty, @VolQty, @PkgQty, @InvCost, @VolCost, @CostAmt, @InvQtyExt, @VolQtyExt,
        @InvAcctID1, @InvAcctID2, @Remarks, @iRow)
GO
CREATE PROCEDURE IV_spTransferItem_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @OrglID nvarchar(10), @ObjectID nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50),
    @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @ProfileID nvarchar(50),
    @BranchID nvarchar(50), @ITBranchID nvarchar(50), @TransID nvarchar(50), @InvForm nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50),
    @InvValue int, @TransporterID nvarchar(50), @IRSMRowID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500),
    @DevShipper nvarchar(250), @DevReceiver nvarchar(250), @DevTruck nvarchar(50), @DevDriver nvarchar(50), @iData tinyint, @iApp tinyint,
    @iStatus tinyint, @IsFixedCost bit, @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM IV_tblTransferItem WHERE MRowID = @MRowID)
        INSERT INTO IV_tblTransferItem (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE IV_tblTransferItem SET StampID = CONVERT(nvarchar(50), NEWID()), IRSMRowID = @IRSMRowID, DocumentID = @DocumentID,
        DocumentDate = @DocumentDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG,
        OrglID = @OrglID, ObjectID = @ObjectID, JobID = @JobID, CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID,
        ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, ProfileID = @ProfileID, BranchID = @BranchID, ITBranchID = @ITBranchID, InvForm = @InvForm,
        InvSeri = @InvSeri, InvNo = @InvNo, InvValue = @InvValue, TransporterID = @TransporterID, DevName = @DevName, DevAddress = @DevAddress,
        DevShipper = @DevShipper, DevReceiver = @DevReceiver, DevTruck = @DevTruck, DevDriver = @DevDriver, AutomaticText = @AutomaticText,
        iData = @iData, iApp = @iApp, iStatus = @iStatus, IsFixedCost = @IsFixedCost
    WHERE MRowID = @MRowID
    DELETE FROM IV_tblTransferItemDetail WHERE MRowID = @MRowID
    INSERT INTO IV_tblTransferItemDetail (RowID, MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, ITMRowID, ITDRowID, ItemID, ColorID, ItemSize,
        StoreID1, StoreID2, LocationID1, LocationID2, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvQtyExt, VolQtyExt, InvAcctID1,
        InvAcctID2, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, ITMRowID, ITDRowID, ItemID, ColorID,
        ISNULL(ItemSize, 0), StoreID1, StoreID2, LocationID1, LocationID2, ISNULL(Factor, 1), ISNULL(InvQty, 0), ISNULL(VolQty, 0),
        ISNULL(PkgQty, 0), ISNULL(InvCost, 0), ISNULL(VolCost, 0), ISNULL(CostAmt, 0), ISNULL(InvQtyExt, 0), ISNULL(VolQtyExt, 0), InvAcctID1,
        InvAcctID2, Remarks, ISNULL(iRow, 0)
    FROM IV_tblTransferItemDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM IV_tblTransferItemDetailTmp WHERE SessionID = @SessionID
    EXEC IV_spTransferItem_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE IV_spTransferItem_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblTransferItemDetail WHERE MRowID = @MRowID
    DELETE FROM IV_tblTransferItem WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE IV_spTransferItem_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID INTO #doc FROM IV_tblTransferItem WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate BETWEEN @Date1 AND @Date2)
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #doc)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #doc)
    IF ISNULL(@iPost, 1) = 0 RETURN
    INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, ProfileID, ObjectID, OrglID,
        MemoVN, MemoEG, AutomaticText, iData, iApp, iStatus, IsPosted, IsLocked, IsClosed, CreatorID)
    SELECT G.MRowID, G.StampID, ISNULL(G.DocumentID, ''), G.DocumentDate, G.TransID, G.PeriodID, G.BranchID, G.ProfileID, G.ObjectID,
        G.OrglID, G.MemoVN, G.MemoEG, G.AutomaticText, G.iData, G.iApp, G.iStatus, 1, G.IsLocked, G.IsClosed, G.CreatorID
    FROM IV_tblTransferItem G WHERE G.MRowID IN (SELECT MRowID FROM #doc)
    -- The receiving store's account InvAcctID2 is debited, the sending one's InvAcctID1 credited.
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), D.MRowID, D.InvAcctID2, D.InvAcctID1, G.ObjectID, D.CostAmt, 0, G.JobID, G.CostID, G.ACode1ID,
        G.ACode2ID, G.ACode3ID, G.ACode4ID, G.ACode5ID, G.MemoVN, D.Remarks, D.iRow * 2 - 1
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #doc) AND ISNULL(D.InvAcctID2, '') <> ''
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), D.MRowID, D.InvAcctID1, D.InvAcctID2, G.ObjectID, 0, D.CostAmt, G.JobID, G.CostID, G.ACode1ID,
        G.ACode2ID, G.ACode3ID, G.ACode4ID, G.ACode5ID, G.MemoVN, D.Remarks, D.iRow * 2
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #doc) AND ISNULL(D.InvAcctID1, '') <> ''
END
GO
-- Combinations: the lines taken out (IsImport 0, from IV_frmCombine's dgvE) and put in (1, dgvI), paired by OffsetID.
CREATE TABLE IV_tblCombineDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    PkgQty decimal(28, 4) NULL,
    InvCost decimal(28, 4) NULL,
    VolCost decimal(28, 4) NULL,
    CostAmt decimal(28, 4) NULL,
    InvAcctID nvarchar(50) NULL,
    OffsetID int NULL,
    IsImport bit NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE IV_spCombineDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @StoreID nvarchar(50), @LocationID nvarchar(50), @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4),
    @PkgQty decimal(28, 4), @InvCost decimal(28, 4), @VolCost decimal(28, 4), @CostAmt decimal(28, 4), @InvAcctID nvarchar(50),
    @Remarks nvarchar(500), @OffsetID int, @iRow int, @IsImport bit, @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblCombineDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost,
        VolCost, CostAmt, InvAcctID, OffsetID, IsImport, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @ItemID, @ColorID, @ItemSize, @StoreID, @LocationID, @Factor, @InvQty, @VolQty, @PkgQty, @InvCost, @VolCost,
        @CostAmt, @InvAcctID, @OffsetID, @IsImport, @Remarks, @iRow)
GO
CREATE PROCEDURE IV_spCombine_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @OrglID nvarchar(10), @ObjectID nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50),
    @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @ProfileID nvarchar(50),
    @BranchID nvarchar(50), @TransID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250),
    @DevReceiver nvarchar(250), @DevTruck nvarchar(50), @DevDriver nvarchar(50), @iData tinyint, @iApp tinyint, @iStatus tinyint,
    @IsFixedCost bit, @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM IV_tblCombine WHERE MRowID = @MRowID)
        INSERT INTO IV_tblCombine (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE IV_tblCombine SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, OrglID = @OrglID,
        ObjectID = @ObjectID, JobID = @JobID, CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID,
        ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, ProfileID = @ProfileID, BranchID = @BranchID, DevName = @DevName, DevAddress = @DevAddress,
        DevShipper = @DevShipper, DevReceiver = @DevReceiver, DevTruck = @DevTruck, DevDriver = @DevDriver, AutomaticText = @AutomaticText,
        iData = @iData, iApp = @iApp, iStatus = @iStatus, IsFixedCost = @IsFixedCost
    WHERE MRowID = @MRowID
    DELETE FROM IV_tblCombineDetail WHERE MRowID = @MRowID
    INSERT INTO IV_tblCombineDetail (RowID, MRowID, ItemID, ColorID, ItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost,
        VolCost, CostAmt, InvAcctID, OffsetID, IsImport, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ItemID, ColorID, ISNULL(ItemSize, 0), StoreID, LocationID, ISNULL(Factor, 1),
        ISNULL(InvQty, 0), ISNULL(VolQty, 0), ISNULL(PkgQty, 0), ISNULL(InvCost, 0), ISNULL(VolCost, 0), ISNULL(CostAmt, 0), InvAcctID,
        ISNULL(OffsetID, 0), ISNULL(IsImport, 0), Remarks, ISNULL(iRow, 0)
    FROM IV_tblCombineDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM IV_tblCombineDetailTmp WHERE SessionID = @SessionID
    EXEC IV_spCombine_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE IV_spCombine_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblCombineDetail WHERE MRowID = @MRowID
    DELETE FROM IV_tblCombine WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
END
GO
-- Each line received debits its account and each line issued credits its own, the partner line's account as offset.
CREATE PROCEDURE IV_spCombine_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID INTO #doc FROM IV_tblCombine WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate BETWEEN @Date1 AND @Date2)
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #doc)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #doc)
    IF ISNULL(@iPost, 1) = 0 RETURN
    INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, ProfileID, ObjectID, OrglID,
        MemoVN, MemoEG, AutomaticText, iData, iApp, iStatus, IsPosted, IsLocked, IsClosed, CreatorID)
    SELECT G.MRowID, G.StampID, ISNULL(G.DocumentID, ''), G.DocumentDate, G.TransID, G.PeriodID, G.BranchID, G.ProfileID, G.ObjectID,
        G.OrglID, G.MemoVN, G.MemoEG, G.AutomaticText, G.iData, G.iApp, G.iStatus, 1, G.IsLocked, G.IsClosed, G.CreatorID
    FROM IV_tblCombine G WHERE G.MRowID IN (SELECT MRowID FROM #doc)
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), D.MRowID, D.InvAcctID,
        (SELECT MIN(P.InvAcctID) FROM IV_tblCombineDetail P WHERE P.MRowID = D.MRowID AND P.OffsetID = D.OffsetID AND P.IsImport <> D.IsImport),
        G.ObjectID, CASE WHEN D.IsImport = 1 THEN D.CostAmt ELSE 0 END, CASE WHEN D.IsImport = 1 THEN 0 ELSE D.CostAmt END, G.JobID, G.CostID,
        G.ACode1ID, G.ACode2ID, G.ACode3ID, G.ACode4ID, G.ACode5ID, G.MemoVN, D.Remarks, D.iRow
    FROM IV_tblCombineDetail D INNER JOIN IV_tblCombine G ON G.MRowID = D.MRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #doc) AND ISNULL(D.InvAcctID, '') <> ''
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Every stock movement dated @Date1..@Date2, one row a line and side: II in, IE out (the other parts' stock documents are
-- II/IE vouchers too, their SystemID naming the source, as purchases 'PI' and returns 'PT'); a transfer out of StoreID1 and
-- into StoreID2 (IT within a branch; TE from a store into the transit store, iStore 4, that TI empties into the receiving
-- branch's store); IC lines by IsImport. The balances and the stock reports read it.
------------------------------------------------------------------------------------------------------------------------
CREATE FUNCTION IV_ftItemLine (@Date1 datetime, @Date2 datetime)
RETURNS @Line TABLE (MRowID nvarchar(50), RowID nvarchar(50), TransID nvarchar(50), DocumentID nvarchar(50), DocumentDate datetime,
    BranchID nvarchar(50), ObjectID nvarchar(50), StoreID nvarchar(50), LocationID nvarchar(50), ItemID nvarchar(50), ColorID nvarchar(50),
    ItemSize nvarchar(50), InvAcctID nvarchar(50), iData tinyint, IsImport bit, InvQty decimal(28, 4), VolQty decimal(28, 4),
    CostAmt decimal(28, 4), MemoVN nvarchar(500), iRow int, SystemID nvarchar(50))
AS
BEGIN
    INSERT INTO @Line
    SELECT G.MRowID, D.RowID, G.TransID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, D.StoreID, D.LocationID, D.ItemID, D.ColorID,
        D.ItemSize, D.InvAcctID, G.iData, CASE WHEN G.TransID = 'II' THEN 1 ELSE 0 END, D.InvQty, D.VolQty, D.CostAmt, G.MemoVN, D.iRow,
        ISNULL(G.SystemID, '')
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2
    INSERT INTO @Line
    SELECT G.MRowID, D.RowID, G.TransID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, D.StoreID1, D.LocationID1, D.ItemID, D.ColorID,
        D.ItemSize, D.InvAcctID1, G.iData, 0, D.InvQty, D.VolQty, D.CostAmt, G.MemoVN, D.iRow, ''
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2
    INSERT INTO @Line
    SELECT G.MRowID, D.RowID, G.TransID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, D.StoreID2, D.LocationID2, D.ItemID, D.ColorID,
        D.ItemSize, D.InvAcctID2, G.iData, 1, D.InvQty, D.VolQty, D.CostAmt, G.MemoVN, D.iRow, ''
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2
    INSERT INTO @Line
    SELECT G.MRowID, D.RowID, G.TransID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, D.StoreID, D.LocationID, D.ItemID, D.ColorID,
        D.ItemSize, D.InvAcctID, G.iData, D.IsImport, D.InvQty, D.VolQty, D.CostAmt, G.MemoVN, D.iRow, ''
    FROM IV_tblCombineDetail D INNER JOIN IV_tblCombine G ON G.MRowID = D.MRowID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2
    RETURN
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Lines a voucher takes from elsewhere, in the shape of its own lines: items picked in AL_frmItemSelected (the session's
-- AP_tblItemList rows), the lines of a stock request (IR/IS) still to serve, a production order's materials, the norms of
-- the picked items, an export to receive (TE), and the receipts already made of an export.
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE IV_spIEInventoryDetail_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS PPMRowID, '' AS PMMRowID, '' AS PMFRowID, L.ItemID,
        CASE WHEN L.ColorID = 'ZZZ' THEN '' ELSE ISNULL(L.ColorID, '') END AS ColorID, ISNULL(L.ItemSize, 0) AS ItemSize,
        ISNULL(NULLIF(L.StoreID, ''), I.StoreID) AS StoreID, L.LocationID, I.Factor1 AS Factor, L.InvQty, L.VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, ISNULL(NULLIF(L.InvAcctID, ''), I.InvAcctID) AS InvAcctID, '' AS OffAcctID, I.JobID, '' AS CostID,
        I.ACode1ID, I.ACode2ID, I.ACode3ID, I.ACode4ID, I.ACode5ID, '' AS Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
        I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, CONVERT(tinyint, 0) AS iLock
    FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID WHERE L.SessionID = @SessionID ORDER BY L.ItemID
GO
CREATE PROCEDURE IV_spTransferItemDetail_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS PPMRowID, '' AS PMMRowID, '' AS PMFRowID, '' AS ITMRowID,
        '' AS ITDRowID, L.ItemID, CASE WHEN L.ColorID = 'ZZZ' THEN '' ELSE ISNULL(L.ColorID, '') END AS ColorID, ISNULL(L.ItemSize, 0) AS ItemSize,
        I.StoreID AS StoreID1, I.StoreID AS StoreID2, '' AS LocationID1, '' AS LocationID2, I.Factor1 AS Factor, L.InvQty, L.VolQty,
        CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, CONVERT(decimal(28, 4), 0) AS InvQtyExt, CONVERT(decimal(28, 4), 0) AS VolQtyExt, I.InvAcctID AS InvAcctID1,
        I.InvAcctID AS InvAcctID2, '' AS Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor,
        I.PkgUMID, CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, I.StoreID, I.InvAcctID, L.InvQty AS InvQtyRM, CONVERT(tinyint, 0) AS iLock
    FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID WHERE L.SessionID = @SessionID ORDER BY L.ItemID
GO
CREATE PROCEDURE IV_spCombineDetail_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, L.ItemID, CASE WHEN L.ColorID = 'ZZZ' THEN '' ELSE ISNULL(L.ColorID, '') END AS ColorID,
        ISNULL(L.ItemSize, 0) AS ItemSize, I.StoreID, '' AS LocationID, I.Factor1 AS Factor, L.InvQty, L.VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, 0 AS OffsetID, CONVERT(bit, 0) AS IsImport, '' AS Remarks, 0 AS iRow, I.ItemName, I.InvUMID,
        I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage
    FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID WHERE L.SessionID = @SessionID ORDER BY L.ItemID
GO
-- The lines of the workbook's sheet that JS_frmImport staged as z<OutputName>_IEInventory (II, IE) or _TransferItem (IT),
-- with the columns of AP_tblImport's template; a line without a store takes its item's store (the issuing one of a transfer).
CREATE PROCEDURE IV_spIEInventoryDetail_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '''' AS SOMRowID, '''' AS PPMRowID, '''' AS PMMRowID, '''' AS PMFRowID, X.ItemID, '
        + 'ISNULL(X.ColorID, '''') AS ColorID, CONVERT(int, ISNULL(X.ItemSize, 0)) AS ItemSize, ISNULL(NULLIF(X.StoreID, ''''), I.StoreID) AS StoreID, '
        + ''''' AS LocationID, I.Factor1 AS Factor, X.InvQty, X.InvQty AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, ISNULL(X.InvCost, 0) AS InvCost, '
        + 'CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, '''' AS OffAcctID, I.JobID, '''' AS CostID, '
        + 'I.ACode1ID, I.ACode2ID, I.ACode3ID, I.ACode4ID, I.ACode5ID, X.Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, '
        + 'I.IsSize, I.IsFixedFactor, I.PkgUMID, CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, CONVERT(tinyint, 0) AS iLock '
        + 'FROM [z' + @OutputName + '_IEInventory] X INNER JOIN CF_tblItemList I ON I.ItemID = X.ItemID')
GO
CREATE PROCEDURE IV_spTransferItemDetail_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '''' AS SOMRowID, '''' AS PPMRowID, '''' AS PMMRowID, '''' AS PMFRowID, '''' AS ITMRowID, '
        + ''''' AS ITDRowID, X.ItemID, ISNULL(X.ColorID, '''') AS ColorID, CONVERT(int, ISNULL(X.ItemSize, 0)) AS ItemSize, '
        + 'ISNULL(NULLIF(X.StoreID1, ''''), I.StoreID) AS StoreID1, X.StoreID2, '''' AS LocationID1, '''' AS LocationID2, I.Factor1 AS Factor, X.InvQty, '
        + 'X.InvQty AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost, '
        + 'CONVERT(decimal(28, 4), 0) AS CostAmt, CONVERT(decimal(28, 4), 0) AS InvQtyExt, CONVERT(decimal(28, 4), 0) AS VolQtyExt, I.InvAcctID AS InvAcctID1, '
        + 'I.InvAcctID AS InvAcctID2, X.Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, '
        + 'CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, ISNULL(NULLIF(X.StoreID1, ''''), I.StoreID) AS StoreID, I.InvAcctID, '
        + 'X.InvQty AS InvQtyRM, CONVERT(tinyint, 0) AS iLock FROM [z' + @OutputName + '_TransferItem] X INNER JOIN CF_tblItemList I ON I.ItemID = X.ItemID')
GO
-- What each line of the stock requests numbered @IRSID (a pattern) still asks for: asked less served by the vouchers that name the
-- request (IRSMRowID) with the same item, colour and size.
CREATE FUNCTION IV_ftIERequiredOpen (@IRSID nvarchar(50))
RETURNS @Open TABLE (IRSMRowID nvarchar(50), RowID nvarchar(50), SOMRowID nvarchar(50), POMRowID nvarchar(50), PMMRowID nvarchar(50),
    PMFRowID nvarchar(50), ItemID nvarchar(50), ColorID nvarchar(50), ItemSize int, StoreID nvarchar(50), Factor decimal(28, 6),
    InvQty decimal(28, 4), iRow int, ObjectID nvarchar(50), BranchID nvarchar(50))
AS
BEGIN
    INSERT INTO @Open
    SELECT R.MRowID, D.RowID, D.SOMRowID, D.POMRowID, D.PMMRowID, D.PMFRowID, D.ItemID, ISNULL(D.ColorID, ''), D.ItemSize, D.StoreID,
        D.Factor, D.InvQty - ISNULL((SELECT SUM(L.InvQty) FROM IV_tblIEInventoryDetail L INNER JOIN IV_tblIEInventory G ON G.MRowID = L.MRowID
            WHERE G.IRSMRowID = R.MRowID AND L.ItemID = D.ItemID AND ISNULL(L.ColorID, '') = ISNULL(D.ColorID, '')
            AND L.ItemSize = D.ItemSize), 0)
        - ISNULL((SELECT SUM(L.InvQty) FROM IV_tblTransferItemDetail L INNER JOIN IV_tblTransferItem G ON G.MRowID = L.MRowID
            WHERE G.IRSMRowID = R.MRowID AND L.ItemID = D.ItemID AND ISNULL(L.ColorID, '') = ISNULL(D.ColorID, '')
            AND L.ItemSize = D.ItemSize), 0), D.iRow, R.ObjectID, R.BranchID
    FROM IV_tblIERequiredDetail D INNER JOIN IV_tblIERequired R ON R.MRowID = D.MRowID WHERE R.DocumentID LIKE @IRSID
    RETURN
END
GO
CREATE PROCEDURE IV_spIEInventoryDetail_IRSID @IRSID nvarchar(50), @ObjectID nvarchar(50) = '', @TransID nvarchar(50) = 'II'
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, O.IRSMRowID, ISNULL(O.SOMRowID, '') AS SOMRowID, '' AS PPMRowID, ISNULL(O.PMMRowID, '') AS PMMRowID,
        ISNULL(O.PMFRowID, '') AS PMFRowID, O.ItemID, O.ColorID, O.ItemSize, O.StoreID, '' AS LocationID, O.Factor, O.InvQty,
        O.InvQty * O.Factor AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, '' AS OffAcctID, I.JobID,
        '' AS CostID, I.ACode1ID, I.ACode2ID, I.ACode3ID, I.ACode4ID, I.ACode5ID, '' AS Remarks, O.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
        I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, CONVERT(bit, ISNULL(C.IsDimension, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage, CONVERT(tinyint, 0) AS iLock
    FROM IV_ftIERequiredOpen(@IRSID) O INNER JOIN CF_tblItemList I ON I.ItemID = O.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = O.ColorID
    WHERE O.InvQty > 0 AND (ISNULL(@ObjectID, '') = '' OR ISNULL(O.ObjectID, '') IN ('', @ObjectID)) ORDER BY O.iRow
GO
CREATE PROCEDURE IV_spTransferItemDetail_ISID @ISID nvarchar(50), @TransID nvarchar(50) = 'TE', @ObjectID nvarchar(50) = ''
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, O.IRSMRowID, ISNULL(O.SOMRowID, '') AS SOMRowID, '' AS PPMRowID, ISNULL(O.PMMRowID, '') AS PMMRowID,
        ISNULL(O.PMFRowID, '') AS PMFRowID, '' AS ITMRowID, '' AS ITDRowID, O.ItemID, O.ColorID, O.ItemSize, O.StoreID AS StoreID1,
        '' AS StoreID2, '' AS LocationID1, '' AS LocationID2, O.Factor, O.InvQty, O.InvQty * O.Factor AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, CONVERT(decimal(28, 4), 0) AS InvQtyExt, CONVERT(decimal(28, 4), 0) AS VolQtyExt, I.InvAcctID AS InvAcctID1, I.InvAcctID AS InvAcctID2, '' AS Remarks, O.iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, CONVERT(bit, ISNULL(C.IsDimension, 0)) AS IsDimension,
        ISNULL(C.Acreage, 0) AS Acreage, O.StoreID, I.InvAcctID, O.InvQty AS InvQtyRM, CONVERT(tinyint, 0) AS iLock
    FROM IV_ftIERequiredOpen(@ISID) O INNER JOIN CF_tblItemList I ON I.ItemID = O.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = O.ColorID
    WHERE O.InvQty > 0 AND (ISNULL(@ObjectID, '') = '' OR ISNULL(O.ObjectID, '') IN ('', @ObjectID)) ORDER BY O.iRow
GO
-- The export lines ticked in IV_frmTransferImportTE (staged under @SessionID with their own RowID) as new import lines:
-- each takes the goods out of the transit store the export put them in (ITMRowID, ITDRowID name the export line).
CREATE PROCEDURE IV_spTransferItemDetail_TE @SessionID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.SOMRowID, T.PPMRowID, T.PMMRowID, T.PMFRowID, E.MRowID AS ITMRowID, E.RowID AS ITDRowID,
        T.ItemID, T.ColorID, T.ItemSize, E.StoreID2 AS StoreID1, CONVERT(nvarchar(50), '') AS StoreID2, E.LocationID2 AS LocationID1,
        CONVERT(nvarchar(50), '') AS LocationID2, T.Factor, T.InvQty, T.InvQty * T.Factor AS VolQty, T.PkgQty, E.InvCost, E.VolCost,
        T.InvQty * E.InvCost AS CostAmt, CONVERT(decimal(28, 4), 0) AS InvQtyExt, CONVERT(decimal(28, 4), 0) AS VolQtyExt, E.InvAcctID2 AS InvAcctID1,
        I.InvAcctID AS InvAcctID2, T.Remarks, T.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID,
        CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, E.StoreID2 AS StoreID, E.InvAcctID2 AS InvAcctID, T.InvQty AS InvQtyRM, CONVERT(tinyint, 0) AS iLock
    FROM IV_tblTransferItemDetailTmp T INNER JOIN IV_tblTransferItemDetail E ON E.RowID = T.RowID LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
    WHERE T.SessionID = @SessionID ORDER BY T.iRow
    DELETE FROM IV_tblTransferItemDetailTmp WHERE SessionID = @SessionID
END
GO
-- The lines of the export numbered @TEID (read by its barcode) still to be received.
CREATE PROCEDURE IV_spTransferItemDetail_TEID @TEID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.SOMRowID, D.PPMRowID, D.PMMRowID, D.PMFRowID, D.MRowID AS ITMRowID, D.RowID AS ITDRowID,
        D.ItemID, D.ColorID, D.ItemSize, D.StoreID2 AS StoreID1, CONVERT(nvarchar(50), '') AS StoreID2, D.LocationID2 AS LocationID1,
        CONVERT(nvarchar(50), '') AS LocationID2, D.Factor, D.InvQty - ISNULL(R.InvQty, 0) AS InvQty, (D.InvQty - ISNULL(R.InvQty, 0)) * D.Factor AS VolQty,
        CONVERT(decimal(28, 4), 0) AS PkgQty, D.InvCost, D.VolCost, (D.InvQty - ISNULL(R.InvQty, 0)) * D.InvCost AS CostAmt,
        CONVERT(decimal(28, 4), 0) AS InvQtyExt, CONVERT(decimal(28, 4), 0) AS VolQtyExt, D.InvAcctID2 AS InvAcctID1, I.InvAcctID AS InvAcctID2,
        D.Remarks, D.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, CONVERT(bit, 0) AS IsDimension,
        CONVERT(decimal(28, 4), 0) AS Acreage, D.StoreID2 AS StoreID, D.InvAcctID2 AS InvAcctID, D.InvQty - ISNULL(R.InvQty, 0) AS InvQtyRM, CONVERT(tinyint, 0) AS iLock
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN (SELECT ITDRowID, SUM(InvQty) AS InvQty FROM IV_tblTransferItemDetail GROUP BY ITDRowID) R ON R.ITDRowID = D.RowID
    WHERE G.TransID = 'TE' AND G.DocumentID = @TEID AND D.InvQty - ISNULL(R.InvQty, 0) > 0 ORDER BY D.iRow
GO
-- The staged import lines (@SessionID) that, with the other imports of the same export line, receive more than it sent.
CREATE PROCEDURE IV_spTransferItemDetail_OverTE @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT T.ItemID, I.ItemName, E.InvQty AS InvQtyTE, T.InvQty + ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R
            WHERE R.ITDRowID = T.ITDRowID AND R.MRowID <> @MRowID), 0) AS InvQtyTI
    FROM IV_tblTransferItemDetailTmp T INNER JOIN IV_tblTransferItemDetail E ON E.RowID = T.ITDRowID LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID
    WHERE T.SessionID = @SessionID AND T.InvQty + ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R
            WHERE R.ITDRowID = T.ITDRowID AND R.MRowID <> @MRowID), 0) > E.InvQty
GO
-- The imports (TI) already made of the export @MRowID: while there is one, the export can no longer be changed.
CREATE PROCEDURE IV_spTransferItem_Locked @MRowID nvarchar(50), @TransID nvarchar(50) = 'TE'
AS
    SELECT DISTINCT G.DocumentID, G.DocumentDate, G.BranchID, G.MemoVN FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = G.MRowID
    WHERE G.TransID = 'TI' AND D.ITMRowID = @MRowID
GO
-- Other exports carrying the same invoice (form, series, number).
CREATE PROCEDURE IV_spTransferItem_Inv @MRowID nvarchar(50), @InvForm nvarchar(50), @InvSeri nvarchar(50), @InvValue int
AS
    SELECT DocumentID, DocumentDate, InvForm, InvSeri, InvNo FROM IV_tblTransferItem
    WHERE MRowID <> @MRowID AND ISNULL(InvForm, '') = ISNULL(@InvForm, '') AND ISNULL(InvSeri, '') = ISNULL(@InvSeri, '') AND InvValue = @InvValue
GO
-- The norms of the picked items: their materials to issue (IE) or their scrap to receive (II), per unit of the item.
CREATE PROCEDURE IV_spIEInventoryDetail_BOM @SessionID nvarchar(50), @TransID nvarchar(50)
AS
BEGIN
    SELECT M.MItemID AS ItemID, ISNULL(M.MColorID, '') AS ColorID, M.MItemSize AS ItemSize, M.InvQty * CASE WHEN L.InvQty > 0 THEN L.InvQty ELSE 1 END AS InvQty
    INTO #m
    FROM AP_tblItemList L INNER JOIN PM_tblProductionNorm N ON N.FItemID = L.ItemID INNER JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID
    WHERE L.SessionID = @SessionID AND @TransID = 'IE'
    INSERT INTO #m
    SELECT S.FItemID, ISNULL(S.FColorID, ''), S.FItemSize, S.InvQty * CASE WHEN L.InvQty > 0 THEN L.InvQty ELSE 1 END
    FROM AP_tblItemList L INNER JOIN PM_tblProductionNorm N ON N.FItemID = L.ItemID INNER JOIN PM_tblProductionNormScrap S ON S.MRowID = N.MRowID
    WHERE L.SessionID = @SessionID AND @TransID = 'II'
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS PPMRowID, '' AS PMMRowID, '' AS PMFRowID, M.ItemID, M.ColorID,
        M.ItemSize, I.StoreID, '' AS LocationID, I.Factor1 AS Factor, M.InvQty, M.InvQty * I.Factor1 AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, '' AS OffAcctID, I.JobID, '' AS CostID, I.ACode1ID, I.ACode2ID, I.ACode3ID, I.ACode4ID,
        I.ACode5ID, '' AS Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID,
        CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, CONVERT(tinyint, 0) AS iLock
    FROM #m M INNER JOIN CF_tblItemList I ON I.ItemID = M.ItemID ORDER BY M.ItemID
END
GO
-- The materials of the production order numbered @PMID still to issue (IE: asked less issued net of returns) or, for a
-- return (II), those issued and not yet returned.
CREATE PROCEDURE IV_spIEInventoryDetail_PMA @PMID nvarchar(50), @TransID nvarchar(50)
AS
BEGIN
    SELECT M.MRowID AS PMMRowID, M.PMFRowID, M.MItemID AS ItemID, ISNULL(M.MColorID, '') AS ColorID, M.MItemSize AS ItemSize, M.StoreID, M.InvQty,
        ISNULL((SELECT SUM(CASE WHEN G.TransID = 'IE' THEN L.InvQty ELSE -L.InvQty END) FROM IV_tblIEInventoryDetail L
            INNER JOIN IV_tblIEInventory G ON G.MRowID = L.MRowID WHERE L.PMMRowID = M.MRowID AND L.ItemID = M.MItemID), 0) AS InvQtyIE
    INTO #m
    FROM PM_tblProductionOrderM M INNER JOIN PM_tblProductionOrder P ON P.MRowID = M.MRowID WHERE P.DocumentID = @PMID
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS PPMRowID, M.PMMRowID, ISNULL(M.PMFRowID, '') AS PMFRowID, M.ItemID,
        M.ColorID, M.ItemSize, ISNULL(M.StoreID, I.StoreID) AS StoreID, '' AS LocationID, I.Factor1 AS Factor,
        CASE WHEN @TransID = 'II' THEN M.InvQtyIE ELSE M.InvQty - M.InvQtyIE END AS InvQty,
        CASE WHEN @TransID = 'II' THEN M.InvQtyIE ELSE M.InvQty - M.InvQtyIE END * I.Factor1 AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, '' AS OffAcctID, I.JobID, '' AS CostID, I.ACode1ID, I.ACode2ID, I.ACode3ID, I.ACode4ID,
        I.ACode5ID, '' AS Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID,
        CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, CONVERT(tinyint, 0) AS iLock
    FROM #m M INNER JOIN CF_tblItemList I ON I.ItemID = M.ItemID
    WHERE CASE WHEN @TransID = 'II' THEN M.InvQtyIE ELSE M.InvQty - M.InvQtyIE END > 0 ORDER BY M.ItemID
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Stock requests (IR to receive, IS to issue): the staged lines and trucks, the document, and the lines picked from the
-- request's source (RQTransID): purchase orders (PO), sales orders (SO), production orders' goods (PF) or materials.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE IV_tblIERequiredDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    POMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    RQDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    StoreID nvarchar(50) NULL,
    Factor decimal(28, 6) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    PMFQty decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE IV_spIERequiredDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @POMRowID nvarchar(50), @PMMRowID nvarchar(50),
    @PMFRowID nvarchar(50), @RQDRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50),
    @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @PMFQty decimal(28, 4), @Remarks nvarchar(500), @iRow int,
    @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblIERequiredDetailTmp (SessionID, RowID, SOMRowID, POMRowID, PMMRowID, PMFRowID, RQDRowID, ItemID, ColorID, ItemSize, StoreID,
        Factor, InvQty, VolQty, PMFQty, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @POMRowID, @PMMRowID, @PMFRowID, @RQDRowID, @ItemID, @ColorID, @ItemSize, @StoreID, @Factor, @InvQty,
        @VolQty, @PMFQty, @Remarks, @iRow)
GO
CREATE PROCEDURE IV_spIERequired_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @ExpectDate datetime,
    @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50),
    @RQTransID nvarchar(50), @IVTransID nvarchar(50), @MemoVN nvarchar(500), @MemoEG nvarchar(500), @DevShipper nvarchar(250),
    @DevReceiver nvarchar(250), @AutomaticText nvarchar(500), @iApp tinyint, @iStatus tinyint, @CreatorID nvarchar(50), @SessionID nvarchar(50),
    @iSave tinyint
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM IV_tblIERequired WHERE MRowID = @MRowID)
        INSERT INTO IV_tblIERequired (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE IV_tblIERequired SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        ExpectDate = @ExpectDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, RQTransID = @RQTransID,
        IVTransID = @IVTransID, ObjectID = @ObjectID, ExecutorID = @ExecutorID, ProfileID = @ProfileID, BranchID = @BranchID, MemoVN = @MemoVN,
        MemoEG = @MemoEG, DevShipper = @DevShipper, DevReceiver = @DevReceiver, AutomaticText = @AutomaticText, iApp = @iApp, iStatus = @iStatus
    WHERE MRowID = @MRowID
    DELETE FROM IV_tblIERequiredDetail WHERE MRowID = @MRowID
    INSERT INTO IV_tblIERequiredDetail (RowID, MRowID, SOMRowID, POMRowID, PMMRowID, PMFRowID, RQDRowID, ItemID, ColorID, ItemSize, StoreID, Factor,
        InvQty, VolQty, PMFQty, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SOMRowID, POMRowID, PMMRowID, PMFRowID, RQDRowID, ItemID, ISNULL(ColorID, ''),
        ISNULL(ItemSize, 0), StoreID, ISNULL(Factor, 1), ISNULL(InvQty, 0), ISNULL(VolQty, 0), ISNULL(PMFQty, 0), Remarks, ISNULL(iRow, 0)
    FROM IV_tblIERequiredDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM IV_tblIERequiredDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spIERequired_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblIERequiredTruck WHERE MRowID = @MRowID
    DELETE FROM IV_tblIERequiredDetail WHERE MRowID = @MRowID
    DELETE FROM IV_tblIERequired WHERE MRowID = @MRowID
END
GO
CREATE TABLE IV_tblIERequiredTruckTmp (
    SessionID nvarchar(50) NOT NULL,
    TransporterID nvarchar(50) NULL,
    TransDate datetime NULL,
    Hour1 int NULL,
    Hour2 int NULL,
    Minute1 int NULL,
    Minute2 int NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE IV_spIERequiredTruckTmp_Save @TransporterID nvarchar(50), @TransDate datetime, @Hour1 int, @Hour2 int, @Minute1 int, @Minute2 int,
    @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblIERequiredTruckTmp (SessionID, TransporterID, TransDate, Hour1, Hour2, Minute1, Minute2, Remarks)
    VALUES (@SessionID, @TransporterID, @TransDate, @Hour1, @Hour2, @Minute1, @Minute2, @Remarks)
GO
-- The request's trucks become the ones staged under @SessionID.
CREATE PROCEDURE IV_spIERequiredTruck_Save @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblIERequiredTruck WHERE MRowID = @MRowID
    INSERT INTO IV_tblIERequiredTruck (RowID, MRowID, TransporterID, TransDate, Hour1, Hour2, Minute1, Minute2, Remarks)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, TransporterID, TransDate, ISNULL(Hour1, 0), ISNULL(Hour2, 0), ISNULL(Minute1, 0), ISNULL(Minute2, 0),
        Remarks
    FROM IV_tblIERequiredTruckTmp WHERE SessionID = @SessionID AND ISNULL(TransporterID, '') <> ''
    DELETE FROM IV_tblIERequiredTruckTmp WHERE SessionID = @SessionID
END
GO
-- The trucks booked on @Date1..@Date2 (@Fillter 1: all, 2: coming to deliver goods of issue requests, 3: to take in goods
-- of receipt requests).
CREATE PROCEDURE IV_spIERequiredTruck_View @BranchID nvarchar(50) = '%', @TransporterID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime,
    @Fillter tinyint = 1
AS
    SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.ExpectDate, V.TransID, V.BranchID, V.ObjectID, T.TransporterID, C.TransporterName, T.TransDate,
        T.Hour1, T.Minute1, T.Hour2, T.Minute2, T.Remarks
    FROM IV_tblIERequiredTruck T INNER JOIN IV_tblIERequired V ON V.MRowID = T.MRowID LEFT JOIN CF_tblTransporterList C ON C.TransporterID = T.TransporterID
    WHERE (V.BranchID LIKE ISNULL(@BranchID, '%')) AND (T.TransporterID LIKE ISNULL(NULLIF(@TransporterID, ''), '%'))
        AND (T.TransDate BETWEEN @Date1 AND @Date2)
        AND (ISNULL(@Fillter, 1) = 1 OR V.TransID = CASE WHEN @Fillter = 2 THEN 'IS' ELSE 'IR' END)
    ORDER BY T.TransDate, T.Hour1, T.Minute1
GO
-- The lines of a request in its own shape, from rows carrying the source line (#src: RQDRowID, SOMRowID, POMRowID, PMMRowID,
-- PMFRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, PMFQty).
CREATE PROCEDURE IV_spIERequiredDetail_Out
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS MRowID, ISNULL(S.SOMRowID, '') AS SOMRowID, ISNULL(S.POMRowID, '') AS POMRowID,
        ISNULL(S.PMMRowID, '') AS PMMRowID, ISNULL(S.PMFRowID, '') AS PMFRowID, ISNULL(S.RQDRowID, '') AS RQDRowID, S.ItemID,
        ISNULL(S.ColorID, '') AS ColorID, CONVERT(int, ISNULL(S.ItemSize, 0)) AS ItemSize, ISNULL(S.StoreID, I.StoreID) AS StoreID, I.Factor1 AS Factor, S.InvQty,
        S.InvQty * I.Factor1 AS VolQty, ISNULL(S.PMFQty, 0) AS PMFQty, '' AS Remarks, 0 AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
        I.IsColor, I.IsSize, I.IsFixedFactor
    FROM #src S INNER JOIN CF_tblItemList I ON I.ItemID = S.ItemID
GO
-- Purchase orders of the branch (and supplier, creator) still open, and the lines of those ticked (@SessionID) with what
-- other requests have not already asked for.
CREATE PROCEDURE IV_spIERequiredDetail_POL @BranchID nvarchar(50), @TransID nvarchar(50), @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = ''
AS
    SELECT CONVERT(bit, 0) AS Selected, P.MRowID, P.DocumentID, P.DocumentDate, P.VenObjectID AS ObjectID, O.ObjectName, P.MemoVN, P.BranchID,
        P.CreatorID
    FROM PI_tblPurchasingOrder P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.VenObjectID
    WHERE P.IsClosed = 0 AND P.BranchID = @BranchID AND (ISNULL(@ObjectID, '') = '' OR P.VenObjectID = @ObjectID)
        AND (ISNULL(@CreatorID, '') = '' OR P.CreatorID = @CreatorID)
    ORDER BY P.DocumentDate, P.DocumentID
GO
CREATE PROCEDURE IV_spIERequiredDetail_POG @TransID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, D.RowID AS PODRowID, D.MRowID AS POMRowID, P.DocumentID, P.DocumentDate, D.ItemID, I.ItemName, I.InvUMID,
        D.ColorID, D.ItemSize, D.StoreID, D.InvQty AS InvQtyPO,
        D.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblIERequiredDetail R WHERE R.RQDRowID = D.RowID), 0) AS InvQty
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
GO
CREATE PROCEDURE IV_spIERequiredDetail_PORS @SessionID nvarchar(50)
AS
BEGIN
    SELECT D.RowID AS RQDRowID, CONVERT(nvarchar(50), '') AS SOMRowID, D.MRowID AS POMRowID, CONVERT(nvarchar(50), '') AS PMMRowID,
        CONVERT(nvarchar(50), '') AS PMFRowID, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, L.InvQty, CONVERT(decimal(28, 4), 0) AS PMFQty
    INTO #src
    FROM AP_tblItemList L INNER JOIN PI_tblPurchasingOrderDetail D ON D.RowID = L.ItemID WHERE L.SessionID = @SessionID
    EXEC IV_spIERequiredDetail_Out
END
GO
-- Sales orders likewise (customer: CusObjectID).
CREATE PROCEDURE IV_spIERequiredDetail_SOL @BranchID nvarchar(50), @TransID nvarchar(50), @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = ''
AS
    SELECT CONVERT(bit, 0) AS Selected, S.MRowID, S.DocumentID, S.DocumentDate, S.CusObjectID AS ObjectID, O.ObjectName, S.MemoVN, S.BranchID,
        S.CreatorID
    FROM SI_tblSellingOrder S LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID
    WHERE S.IsClosed = 0 AND S.BranchID = @BranchID AND (ISNULL(@ObjectID, '') = '' OR S.CusObjectID = @ObjectID)
        AND (ISNULL(@CreatorID, '') = '' OR S.CreatorID = @CreatorID)
    ORDER BY S.DocumentDate, S.DocumentID
GO
CREATE PROCEDURE IV_spIERequiredDetail_SOG @TransID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, D.RowID AS SODRowID, D.MRowID AS SOMRowID, S.DocumentID, S.DocumentDate, D.ItemID, I.ItemName, I.InvUMID,
        D.ColorID, D.ItemSize, D.StoreID, D.InvQty AS InvQtySO,
        D.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblIERequiredDetail R WHERE R.RQDRowID = D.RowID), 0) AS InvQty
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY S.DocumentID, D.iRow
GO
CREATE PROCEDURE IV_spIERequiredDetail_SOSR @SessionID nvarchar(50)
AS
BEGIN
    SELECT D.RowID AS RQDRowID, D.MRowID AS SOMRowID, CONVERT(nvarchar(50), '') AS POMRowID, CONVERT(nvarchar(50), '') AS PMMRowID,
        CONVERT(nvarchar(50), '') AS PMFRowID, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, L.InvQty, CONVERT(decimal(28, 4), 0) AS PMFQty
    INTO #src
    FROM AP_tblItemList L INNER JOIN SI_tblSellingOrderDetail D ON D.RowID = L.ItemID WHERE L.SessionID = @SessionID
    EXEC IV_spIERequiredDetail_Out
END
GO
-- Production orders of the branch (and customer, creator) still open; their goods (PF) and materials.
CREATE PROCEDURE IV_spIERequiredDetail_PML @RQTranID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = ''
AS
    SELECT CONVERT(bit, 0) AS Selected, P.MRowID, P.DocumentID, P.DocumentDate, P.ObjectID, O.ObjectName, P.FactoryID, P.MemoVN, P.BranchID,
        P.CreatorID
    FROM PM_tblProductionOrder P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.IsClosed = 0 AND P.BranchID = @BranchID AND (ISNULL(@ObjectID, '') = '' OR P.ObjectID = @ObjectID)
        AND (ISNULL(@CreatorID, '') = '' OR P.CreatorID = @CreatorID)
    ORDER BY P.DocumentDate, P.DocumentID
GO
-- The goods of the ticked orders: what the order makes less what requests already asked for.
CREATE PROCEDURE IV_spIERequiredDetail_PMRF @SessionID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, F.RowID AS PMFRowID, F.MRowID AS PMMRowID, P.DocumentID, P.DocumentDate, F.FItemID AS ItemID, I.ItemName,
        I.InvUMID, F.FColorID AS ColorID, F.FItemSize AS ItemSize, F.StoreID, F.InvQty AS InvQtyPM,
        F.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblIERequiredDetail R WHERE R.PMFRowID = F.RowID AND R.ItemID = F.FItemID), 0) AS InvQty
    FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder P ON P.MRowID = F.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE F.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, F.iRow
GO
CREATE PROCEDURE IV_spIERequiredDetail_PMSF @SessionID nvarchar(50)
AS
    EXEC IV_spIERequiredDetail_PMRF @SessionID
GO
CREATE PROCEDURE IV_spIERequiredDetail_PMSMF @SessionID nvarchar(50)
AS
    EXEC IV_spIERequiredDetail_PMRF @SessionID
GO
-- The materials of the ticked orders (PMRM) and, for the goods picked with their quantities (PMSMM: the session's item
-- lines carry the goods line in ItemID), the materials those quantities need.
CREATE PROCEDURE IV_spIERequiredDetail_PMRM @SessionID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, M.PMFRowID, M.MRowID AS PMMRowID, P.DocumentID, M.FItemID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID,
        M.MItemSize, M.StoreID, M.InvQty AS InvQtyPM,
        M.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblIERequiredDetail R WHERE R.PMFRowID = M.PMFRowID AND R.ItemID = M.MItemID), 0) AS InvQty
    FROM PM_tblProductionOrderM M INNER JOIN PM_tblProductionOrder P ON P.MRowID = M.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE M.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, M.iRow
GO
CREATE PROCEDURE IV_spIERequiredDetail_PMSMM @BranchID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, M.PMFRowID, M.MRowID AS PMMRowID, P.DocumentID, M.FItemID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID,
        M.MItemSize, M.StoreID, L.InvQty AS PMFQty, CASE WHEN F.InvQty = 0 THEN M.InvQty ELSE M.InvQty * L.InvQty / F.InvQty END AS InvQty
    FROM AP_tblItemList L INNER JOIN PM_tblProductionOrderF F ON F.RowID = L.ItemID INNER JOIN PM_tblProductionOrderM M ON M.PMFRowID = F.RowID
        INNER JOIN PM_tblProductionOrder P ON P.MRowID = M.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE L.SessionID = @SessionID AND ISNULL(L.InvAcctID, '') = ''
    ORDER BY P.DocumentID, M.iRow
GO
-- The request lines picked in a production dialog: materials (the goods line in InvAcctID, the goods quantity in VolQty)
-- where the session holds any, else goods (the goods line in ItemID).
CREATE PROCEDURE IV_spIERequiredDetail_PMG @SessionID nvarchar(50), @TransID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), '') AS RQDRowID, CONVERT(nvarchar(50), '') AS SOMRowID, CONVERT(nvarchar(50), '') AS POMRowID, F.MRowID AS PMMRowID,
        F.RowID AS PMFRowID, L.ItemID, L.ColorID, CONVERT(nvarchar(50), L.ItemSize) AS ItemSize, M.StoreID, L.InvQty, L.VolQty AS PMFQty
    INTO #src
    FROM AP_tblItemList L INNER JOIN PM_tblProductionOrderF F ON F.RowID = L.InvAcctID
        LEFT JOIN PM_tblProductionOrderM M ON M.PMFRowID = F.RowID AND M.MItemID = L.ItemID
    WHERE L.SessionID = @SessionID AND ISNULL(L.InvAcctID, '') <> ''
    IF NOT EXISTS (SELECT 1 FROM #src)
        INSERT INTO #src
        SELECT '', '', '', F.MRowID, F.RowID, F.FItemID, F.FColorID, CONVERT(nvarchar(50), F.FItemSize), F.StoreID, L.InvQty, L.InvQty
        FROM AP_tblItemList L INNER JOIN PM_tblProductionOrderF F ON F.RowID = L.ItemID WHERE L.SessionID = @SessionID
    EXEC IV_spIERequiredDetail_Out
END
GO
-- The lines of the source document numbered @EntryID (read by its barcode): a purchase order, a sales order or a
-- production order's goods.
CREATE PROCEDURE IV_spIERequiredDetail_GetID @RQTransID nvarchar(50), @IVTransID nvarchar(50), @EntryID nvarchar(50)
AS
BEGIN
    SELECT D.RowID AS RQDRowID, CONVERT(nvarchar(50), '') AS SOMRowID, D.MRowID AS POMRowID, CONVERT(nvarchar(50), '') AS PMMRowID,
        CONVERT(nvarchar(50), '') AS PMFRowID, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, CONVERT(decimal(28, 4), 0) AS PMFQty
    INTO #src
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID WHERE @RQTransID = 'PO' AND P.DocumentID = @EntryID
    INSERT INTO #src
    SELECT D.RowID, D.MRowID, '', '', '', D.ItemID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, 0
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID WHERE @RQTransID = 'SO' AND S.DocumentID = @EntryID
    INSERT INTO #src
    SELECT '', '', '', F.MRowID, F.RowID, F.FItemID, F.FColorID, CONVERT(nvarchar(50), F.FItemSize), F.StoreID, F.InvQty, F.InvQty
    FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder P ON P.MRowID = F.MRowID
    WHERE @RQTransID NOT IN ('PO', 'SO') AND P.DocumentID = @EntryID
    EXEC IV_spIERequiredDetail_Out
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Stock taking (IST): the counted lines against the book balance, and the vouchers that book their differences.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE IV_tblStockTakingDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    LocationID nvarchar(50) NULL,
    InvQtyBal decimal(28, 4) NULL,
    InvQty decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE IV_spStockTakingDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @LocationID nvarchar(50), @InvQtyBal decimal(28, 4), @InvQty decimal(28, 4), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblStockTakingDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, LocationID, InvQtyBal, InvQty, Remarks, iRow)
    VALUES (@SessionID, NULLIF(@SRowID, ''), @ItemID, @ColorID, @ItemSize, @LocationID, @InvQtyBal, @InvQty, @Remarks, @iRow)
GO
CREATE PROCEDURE IV_spStockTaking_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @BranchID nvarchar(50),
    @StoreID nvarchar(50), @MemoVN nvarchar(500), @TransID nvarchar(50), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM IV_tblStockTaking WHERE MRowID = @MRowID)
        INSERT INTO IV_tblStockTaking (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE IV_tblStockTaking SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, BranchID = @BranchID, StoreID = @StoreID, MemoVN = @MemoVN
    WHERE MRowID = @MRowID
    DELETE FROM IV_tblStockTakingDetail WHERE MRowID = @MRowID
    INSERT INTO IV_tblStockTakingDetail (RowID, MRowID, ItemID, ColorID, ItemSize, LocationID, InvQtyBal, InvQty, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ItemID, ISNULL(ColorID, ''), ISNULL(ItemSize, 0), ISNULL(LocationID, ''),
        ISNULL(InvQtyBal, 0), ISNULL(InvQty, 0), Remarks, ISNULL(iRow, 0)
    FROM IV_tblStockTakingDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM IV_tblStockTakingDetailTmp WHERE SessionID = @SessionID
END
GO
-- The print of the count @MRowID (IST), line by line.
CREATE PROCEDURE IV_spStockTaking_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.DocumentID, V.DocumentDate, V.BranchID, V.StoreID, V.MemoVN, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.InvQtyBal, D.InvQty,
        D.InvQty - D.InvQtyBal AS InvQtyDiff, D.Remarks
    INTO #rpt
    FROM IV_tblStockTaking V INNER JOIN IV_tblStockTakingDetail D ON D.MRowID = V.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE V.MRowID = @MRowID
    ORDER BY D.iRow
    EXEC CZ_spReportOut @OutputName, '_IV_tmpStockTakingDoc'
END
GO
CREATE PROCEDURE IV_spStockTaking_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblStockTakingDetail WHERE MRowID = @MRowID
    DELETE FROM IV_tblStockTaking WHERE MRowID = @MRowID
END
GO
-- The book balance of every item (colour, size, location) of the store on @DateBal; the count starts equal to it.
CREATE PROCEDURE IV_spStockTakingDetail_Bal @BranchID nvarchar(50), @StoreID nvarchar(50), @DateBal datetime
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, B.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor,
        B.ColorID, B.ItemSize, B.LocationID, B.InvQty AS InvQtyBal, B.InvQty, CONVERT(decimal(28, 4), 0) AS InvQtyDiff, '' AS Remarks, 0 AS iRow
    FROM (SELECT L.ItemID, ISNULL(L.ColorID, '') AS ColorID, CONVERT(int, ISNULL(L.ItemSize, '0')) AS ItemSize, ISNULL(L.LocationID, '') AS LocationID,
            SUM(CASE WHEN L.IsImport = 1 THEN L.InvQty ELSE -L.InvQty END) AS InvQty
        FROM IV_ftItemLine('1900-01-01', @DateBal) L WHERE L.BranchID = @BranchID AND L.StoreID = @StoreID
        GROUP BY L.ItemID, ISNULL(L.ColorID, ''), CONVERT(int, ISNULL(L.ItemSize, '0')), ISNULL(L.LocationID, '')) B
        INNER JOIN CF_tblItemList I ON I.ItemID = B.ItemID
    WHERE B.InvQty <> 0
    ORDER BY B.ItemID, B.ColorID, B.ItemSize, B.LocationID
GO
-- The counts of the branch up to @DateBal that still show a difference, to pick in IV_frmTransferItemIST.
CREATE PROCEDURE IV_spStockTaking_IST @BranchID nvarchar(50), @DateBal datetime, @iData tinyint = 1
AS
    SELECT CONVERT(bit, 0) AS Selected, V.MRowID, V.DocumentID, V.DocumentDate, V.StoreID, S.StoreName, V.MemoVN,
        (SELECT SUM(D.InvQty - D.InvQtyBal) FROM IV_tblStockTakingDetail D WHERE D.MRowID = V.MRowID) AS InvQtyDiff
    FROM IV_tblStockTaking V LEFT JOIN CF_tblStoreList S ON S.StoreID = V.StoreID
    WHERE V.BranchID = @BranchID AND V.DocumentDate <= @DateBal
        AND EXISTS (SELECT 1 FROM IV_tblStockTakingDetail D WHERE D.MRowID = V.MRowID AND D.InvQty <> D.InvQtyBal)
    ORDER BY V.DocumentDate, V.DocumentID
GO
-- The differences of the picked counts (@SessionID) as import lines (counted above book, II) or export lines (below, IE).
CREATE PROCEDURE IV_spStockTakingDetail_ExecIE @SessionID nvarchar(50), @TransID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS PPMRowID, '' AS PMMRowID, '' AS PMFRowID, D.ItemID, D.ColorID,
        D.ItemSize, V.StoreID, D.LocationID, I.Factor1 AS Factor, ABS(D.InvQty - D.InvQtyBal) AS InvQty, ABS(D.InvQty - D.InvQtyBal) * I.Factor1 AS VolQty,
        CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, '' AS OffAcctID, I.JobID, '' AS CostID, I.ACode1ID, I.ACode2ID,
        I.ACode3ID, I.ACode4ID, I.ACode5ID, V.DocumentID AS Remarks, D.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize,
        I.IsFixedFactor, I.PkgUMID, CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, CONVERT(tinyint, 0) AS iLock
    FROM IV_tblStockTakingDetail D INNER JOIN IV_tblStockTaking V ON V.MRowID = D.MRowID INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE V.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
        AND ((@TransID = 'II' AND D.InvQty > D.InvQtyBal) OR (@TransID <> 'II' AND D.InvQty < D.InvQtyBal))
    ORDER BY V.DocumentID, D.iRow
GO
-- The shortages of the picked counts (@SessionID) as transfer lines from their location to the location of the same
-- item where the count found more.
CREATE PROCEDURE IV_spStockTakingDetail_ExecIT @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS PPMRowID, '' AS PMMRowID, '' AS PMFRowID, '' AS ITMRowID, '' AS ITDRowID,
        D.ItemID, D.ColorID, D.ItemSize, V.StoreID AS StoreID1, V.StoreID AS StoreID2, D.LocationID AS LocationID1,
        ISNULL((SELECT MIN(P.LocationID) FROM IV_tblStockTakingDetail P WHERE P.MRowID = D.MRowID AND P.ItemID = D.ItemID
            AND P.ColorID = D.ColorID AND P.ItemSize = D.ItemSize AND P.InvQty > P.InvQtyBal), '') AS LocationID2,
        I.Factor1 AS Factor, D.InvQtyBal - D.InvQty AS InvQty, (D.InvQtyBal - D.InvQty) * I.Factor1 AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, CONVERT(decimal(28, 4), 0) AS InvQtyExt, CONVERT(decimal(28, 4), 0) AS VolQtyExt, I.InvAcctID AS InvAcctID1, I.InvAcctID AS InvAcctID2,
        V.DocumentID AS Remarks, D.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID,
        CONVERT(bit, 0) AS IsDimension, CONVERT(decimal(28, 4), 0) AS Acreage, V.StoreID, I.InvAcctID, D.InvQtyBal - D.InvQty AS InvQtyRM, CONVERT(tinyint, 0) AS iLock
    FROM IV_tblStockTakingDetail D INNER JOIN IV_tblStockTaking V ON V.MRowID = D.MRowID INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE V.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID') AND D.InvQty < D.InvQtyBal
    ORDER BY V.DocumentID, D.iRow
GO
------------------------------------------------------------------------------------------------------------------------
-- Confirmations by the store (IME of what left, IMI of what came in): each confirms a stock voucher (the same MRowID) line
-- by line with the quantities counted, lots and serials; confirmed, the voucher's status becomes 1.
------------------------------------------------------------------------------------------------------------------------
CREATE FUNCTION IV_ftVoucherLine ()
RETURNS @Line TABLE (MRowID nvarchar(50), RowID nvarchar(50), TransID nvarchar(50), IsImport bit, ItemID nvarchar(50), ColorID nvarchar(50),
    ItemSize int, StoreID nvarchar(50), LocationID nvarchar(50), InvAcctID nvarchar(50), Factor decimal(28, 6), InvQty decimal(28, 4),
    VolQty decimal(28, 4), Remarks nvarchar(500), iRow int)
AS
BEGIN
    INSERT INTO @Line
    SELECT D.MRowID, D.RowID, G.TransID, CASE WHEN G.TransID = 'II' THEN 1 ELSE 0 END, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, D.LocationID,
        D.InvAcctID, D.Factor, D.InvQty, D.VolQty, D.Remarks, D.iRow
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID
    INSERT INTO @Line
    SELECT D.MRowID, D.RowID, G.TransID, 0, D.ItemID, D.ColorID, D.ItemSize, D.StoreID1, D.LocationID1, D.InvAcctID1, D.Factor, D.InvQty, D.VolQty,
        D.Remarks, D.iRow
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID
    INSERT INTO @Line
    SELECT D.MRowID, D.RowID, G.TransID, 1, D.ItemID, D.ColorID, D.ItemSize, D.StoreID2, D.LocationID2, D.InvAcctID2, D.Factor, D.InvQty, D.VolQty,
        D.Remarks, D.iRow
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID
    RETURN
END
GO
-- The vouchers of the session's branches with their confirmation (alias G, as the screens' clauses name it); one not
-- confirmed yet is dated its own day.
CREATE PROCEDURE IV_spIEConfirm_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM (SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.PeriodID, V.TransID, V.BranchID, V.ObjectID, V.MemoVN, V.MemoEG, '
        + 'V.iData, V.iStatus, ISNULL(C.ConfirmDate, V.DocumentDate) AS ConfirmDate, C.MenuID, C.DevNumber, C.DevName, C.DevAddress, C.DevShipper, C.DevReceiver, C.DevDriver, C.DevTruck, '
        + 'C.DevMobile, C.DevLicense, CONVERT(bit, ISNULL(C.IsFixedCost, 0)) AS IsFixedCost, CONVERT(bit, ISNULL(C.IsLocked, 0)) AS IsLocked, '
        + 'CONVERT(bit, ISNULL(C.IsClosed, 0)) AS IsClosed, C.CreatorID, C.CreatedDate '
        + 'FROM (SELECT MRowID, DocumentID, DocumentDate, PeriodID, TransID, BranchID, ObjectID, MemoVN, MemoEG, iData, iStatus FROM IV_tblIEInventory '
        + 'UNION ALL SELECT MRowID, DocumentID, DocumentDate, PeriodID, TransID, BranchID, ObjectID, MemoVN, MemoEG, iData, iStatus FROM IV_tblTransferItem) V '
        + 'LEFT JOIN IV_tblIEConfirm C ON C.MRowID = V.MRowID) G' + dbo.AP_fWhere(@Where, '',
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The voucher's lines of the side confirmed (@IsImport), each confirmed in full at first.
CREATE PROCEDURE IV_spIEConfirmDetail_BC @MRowID nvarchar(50), @IsImport bit, @TransID nvarchar(50) = ''
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, L.MRowID, L.RowID AS IVRowID, L.InvAcctID, L.ItemID, L.ColorID, L.ItemSize, L.StoreID,
        L.LocationID, '' AS LotID, '' AS ItemLot, '' AS ItemSeri, L.Factor, L.InvQty, L.InvQty AS InvQtyIV, L.VolQty, @IsImport AS IsImport,
        L.Remarks, L.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, ISNULL(S.IsLocation, 0) AS IsLocation,
        I.IsLot, I.IsSeri
    FROM IV_ftVoucherLine() L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = L.StoreID
    WHERE L.MRowID = @MRowID AND L.IsImport = @IsImport ORDER BY L.iRow
GO
CREATE TABLE IV_tblIEConfirmDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    IVRowID nvarchar(50) NULL,
    InvAcctID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    LotID nvarchar(50) NULL,
    ItemSeri nvarchar(50) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    IsImport bit NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE IV_spIEConfirmDetailTmp_Save @IVRowID nvarchar(50), @InvAcctID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50),
    @ItemSize int, @StoreID nvarchar(50), @LocationID nvarchar(50), @LotID nvarchar(50), @ItemSeri nvarchar(50), @InvQty decimal(28, 4),
    @VolQty decimal(28, 4), @Remarks nvarchar(500), @IsImport bit, @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblIEConfirmDetailTmp (SessionID, IVRowID, InvAcctID, ItemID, ColorID, ItemSize, StoreID, LocationID, LotID, ItemSeri, InvQty,
        VolQty, Remarks, IsImport, iRow)
    VALUES (@SessionID, @IVRowID, @InvAcctID, @ItemID, @ColorID, @ItemSize, @StoreID, @LocationID, @LotID, @ItemSeri, @InvQty, @VolQty, @Remarks,
        @IsImport, @iRow)
GO
-- The voucher lines whose staged confirmation (@SessionID) does not add up to the voucher's quantity.
CREATE PROCEDURE IV_spIEConfirmDetail_Diff @MRowID nvarchar(50), @IsImport bit, @SessionID nvarchar(50)
AS
    SELECT L.ItemID, I.ItemName, L.ColorID, L.ItemSize, L.InvQty AS InvQtyIV, ISNULL(T.InvQty, 0) AS InvQty
    FROM IV_ftVoucherLine() L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID
        LEFT JOIN (SELECT IVRowID, SUM(InvQty) AS InvQty FROM IV_tblIEConfirmDetailTmp WHERE SessionID = @SessionID GROUP BY IVRowID) T ON T.IVRowID = L.RowID
    WHERE L.MRowID = @MRowID AND L.IsImport = @IsImport AND L.InvQty <> ISNULL(T.InvQty, 0)
    ORDER BY L.iRow
GO
-- Confirms the voucher @MRowID with the staged lines; a new lot an import line picked is opened for the voucher's
-- supplier, and every lot keeps the quantity its import lines confirmed.
CREATE PROCEDURE IV_spIEConfirm_Save @MRowID nvarchar(50), @ConfirmDate datetime, @DevNumber nvarchar(50), @DevName nvarchar(250),
    @DevAddress nvarchar(500), @DevShipper nvarchar(250), @DevReceiver nvarchar(250), @DevDriver nvarchar(50), @DevTruck nvarchar(50),
    @DevMobile nvarchar(50), @DevLicense nvarchar(50), @IsFixedCost bit, @MenuID nvarchar(50), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    SELECT MRowID, DocumentID, DocumentDate, PeriodID, TransID, BranchID, ObjectID, MemoVN, MemoEG, iData INTO #v FROM IV_tblIEInventory WHERE MRowID = @MRowID
    INSERT INTO #v SELECT MRowID, DocumentID, DocumentDate, PeriodID, TransID, BranchID, ObjectID, MemoVN, MemoEG, iData FROM IV_tblTransferItem
    WHERE MRowID = @MRowID
    IF NOT EXISTS (SELECT 1 FROM IV_tblIEConfirm WHERE MRowID = @MRowID)
        INSERT INTO IV_tblIEConfirm (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE IV_tblIEConfirm SET DocumentID = (SELECT DocumentID FROM #v), DocumentDate = (SELECT DocumentDate FROM #v),
        PeriodID = (SELECT PeriodID FROM #v), TransID = (SELECT TransID FROM #v), BranchID = (SELECT BranchID FROM #v),
        ObjectID = (SELECT ObjectID FROM #v), MemoVN = (SELECT MemoVN FROM #v), MemoEG = (SELECT MemoEG FROM #v),
        iData = ISNULL((SELECT iData FROM #v), 1), iStatus = 1, ConfirmDate = @ConfirmDate, MenuID = @MenuID, DevNumber = @DevNumber,
        DevName = @DevName, DevAddress = @DevAddress, DevShipper = @DevShipper, DevReceiver = @DevReceiver, DevDriver = @DevDriver,
        DevTruck = @DevTruck, DevMobile = @DevMobile, DevLicense = @DevLicense, IsFixedCost = @IsFixedCost
    WHERE MRowID = @MRowID
    DELETE FROM IV_tblIEConfirmDetail WHERE MRowID = @MRowID AND IsImport IN (SELECT IsImport FROM IV_tblIEConfirmDetailTmp WHERE SessionID = @SessionID)
    INSERT INTO IV_tblIEConfirmDetail (RowID, MRowID, IVRowID, InvAcctID, ItemID, ColorID, ItemSize, StoreID, LocationID, LotID, ItemLot, ItemSeri,
        InvQty, InvQtyIV, VolQty, IsImport, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, T.IVRowID, T.InvAcctID, T.ItemID, ISNULL(T.ColorID, ''), ISNULL(T.ItemSize, 0), T.StoreID,
        T.LocationID, NULLIF(T.LotID, ''), NULL, T.ItemSeri, ISNULL(T.InvQty, 0), ISNULL(L.InvQty, 0), ISNULL(T.VolQty, 0), ISNULL(T.IsImport, 0),
        T.Remarks, ISNULL(T.iRow, 0)
    FROM IV_tblIEConfirmDetailTmp T LEFT JOIN IV_ftVoucherLine() L ON L.RowID = T.IVRowID AND L.IsImport = T.IsImport
    WHERE T.SessionID = @SessionID AND ISNULL(T.ItemID, '') <> ''
    DELETE FROM IV_tblIEConfirmDetailTmp WHERE SessionID = @SessionID
    INSERT INTO IM_tblItemLot (LotID, ItemLot, ItemID, ObjectID, StoreID, ImpDate, InvQty, CreatorID)
    SELECT D.LotID, D.LotID, MIN(D.ItemID), MIN(C.ObjectID), MIN(D.StoreID), MIN(C.ConfirmDate), 0, @CreatorID
    FROM IV_tblIEConfirmDetail D INNER JOIN IV_tblIEConfirm C ON C.MRowID = D.MRowID
    WHERE D.MRowID = @MRowID AND D.IsImport = 1 AND D.LotID IS NOT NULL AND NOT EXISTS (SELECT 1 FROM IM_tblItemLot L WHERE L.LotID = D.LotID)
    GROUP BY D.LotID
    UPDATE IV_tblIEConfirmDetail SET ItemLot = (SELECT ItemLot FROM IM_tblItemLot L WHERE L.LotID = IV_tblIEConfirmDetail.LotID)
    WHERE MRowID = @MRowID AND LotID IS NOT NULL
    UPDATE IM_tblItemLot SET InvQty = (SELECT SUM(D.InvQty) FROM IV_tblIEConfirmDetail D WHERE D.LotID = IM_tblItemLot.LotID AND D.IsImport = 1)
    WHERE LotID IN (SELECT LotID FROM IV_tblIEConfirmDetail WHERE MRowID = @MRowID AND IsImport = 1)
    UPDATE IV_tblIEInventory SET iStatus = 1 WHERE MRowID = @MRowID
    UPDATE IV_tblTransferItem SET iStatus = 1 WHERE MRowID = @MRowID
    UPDATE GJ_tblJournalEntry SET iStatus = 1 WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE IV_spIEConfirm_Del @MRowID nvarchar(50)
AS
BEGIN
    SELECT DISTINCT LotID INTO #lot FROM IV_tblIEConfirmDetail WHERE MRowID = @MRowID AND IsImport = 1 AND LotID IS NOT NULL
    DELETE FROM IV_tblIEConfirmDetail WHERE MRowID = @MRowID
    DELETE FROM IV_tblIEConfirm WHERE MRowID = @MRowID
    UPDATE IM_tblItemLot SET InvQty = ISNULL((SELECT SUM(D.InvQty) FROM IV_tblIEConfirmDetail D WHERE D.LotID = IM_tblItemLot.LotID AND D.IsImport = 1), 0)
    WHERE LotID IN (SELECT LotID FROM #lot)
    UPDATE IV_tblIEInventory SET iStatus = 0 WHERE MRowID = @MRowID
    UPDATE IV_tblTransferItem SET iStatus = 0 WHERE MRowID = @MRowID
    UPDATE GJ_tblJournalEntry SET iStatus = 0 WHERE MRowID = @MRowID
END
GO
-- The lots of @ItemID in @StoreID imported by @ImpDate, with what is left of each (imports confirmed less exports
-- confirmed), the supplier @ObjectID's first; for a receipt, the lot the goods of @ObjectID received on @ImpDate make
-- (numbered by the date and the supplier) when it is not there yet: the confirmation that picks it opens it.
CREATE PROCEDURE IM_spItemLot_Get @ObjectID nvarchar(50) = '', @ImpDate datetime, @ItemID nvarchar(50), @StoreID nvarchar(50) = ''
AS
BEGIN
    DECLARE @NewLot nvarchar(50)
    SET @NewLot = CONVERT(nvarchar(8), @ImpDate, 112) + '-' + ISNULL(@ObjectID, '')
    SELECT L.LotID, L.ItemLot, L.ItemID, I.ItemName, I.InvUMID, L.ObjectID, L.StoreID, L.ImpDate, L.DueDate, L.InvQty,
        L.InvQty - ISNULL((SELECT SUM(D.InvQty) FROM IV_tblIEConfirmDetail D WHERE D.LotID = L.LotID AND D.IsImport = 0), 0) AS InvQtyBal, L.Remarks
    FROM IM_tblItemLot L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE L.IsLocked = 0 AND L.ItemID = @ItemID AND (ISNULL(@StoreID, '') = '' OR ISNULL(L.StoreID, '') IN ('', @StoreID))
        AND (L.ImpDate IS NULL OR L.ImpDate <= @ImpDate)
    UNION ALL
    SELECT @NewLot, @NewLot, I.ItemID, I.ItemName, I.InvUMID, @ObjectID, @StoreID, @ImpDate, NULL, 0, 0, N'Lô mới'
    FROM CF_tblItemList I
    WHERE I.ItemID = @ItemID AND ISNULL(@ObjectID, '') <> '' AND NOT EXISTS (SELECT 1 FROM IM_tblItemLot WHERE LotID = @NewLot)
    ORDER BY ImpDate, ItemLot
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Safety stock (ISS): the levels staged under @SessionID replace the list.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE IV_tblSafetyStockTmp (
    SessionID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    InvQtyMin decimal(28, 4) NULL,
    InvQtyMax decimal(28, 4) NULL
)
GO
CREATE PROCEDURE IV_spSafetyStockTmp_Save @ItemID nvarchar(50), @StoreID nvarchar(50), @InvQtyMin decimal(28, 4), @InvQtyMax decimal(28, 4),
    @SessionID nvarchar(50)
AS
    INSERT INTO IV_tblSafetyStockTmp (SessionID, ItemID, StoreID, InvQtyMin, InvQtyMax) VALUES (@SessionID, @ItemID, @StoreID, @InvQtyMin, @InvQtyMax)
GO
CREATE PROCEDURE IV_spSafetyStock_Save @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblSafetyStock
    INSERT INTO IV_tblSafetyStock (StoreID, ItemID, InvQtyMin, InvQtyMax)
    SELECT ISNULL(StoreID, ''), ItemID, MAX(ISNULL(InvQtyMin, 0)), MAX(ISNULL(InvQtyMax, 0)) FROM IV_tblSafetyStockTmp
    WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> '' GROUP BY ISNULL(StoreID, ''), ItemID
    DELETE FROM IV_tblSafetyStockTmp WHERE SessionID = @SessionID
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Reports. Each fills #rpt from the stock lines and hands it to IV_spReportOut, which keeps it as the workstation's
-- scratch table z<OutputName><TempName> that the screen then reads. The report's selectors are the session's picks
-- (AP_tblSessionList: BranchID, StoreID, AccountID, ItemGrpID; a list the screen did not save does not filter).
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE IV_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM #rpt')
END
GO
-- The stock lines dated @Date1..@Date2 of the session's picks, the item pattern @ItemID and the book @iData, signed
-- (Qty, Vol, Amt: + in, - out), with the item's group and units; GroupID is the key @iGroup groups by (1 item group,
-- 2 inventory account, 3 store, 4 store and location).
CREATE FUNCTION IV_ftReportLine (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50), @iData tinyint, @iGroup tinyint)
RETURNS @Line TABLE (MRowID nvarchar(50), RowID nvarchar(50), TransID nvarchar(50), DocumentID nvarchar(50), DocumentDate datetime,
    BranchID nvarchar(50), ObjectID nvarchar(50), StoreID nvarchar(50), LocationID nvarchar(50), ItemID nvarchar(50), ColorID nvarchar(50),
    ItemSize nvarchar(50), InvAcctID nvarchar(50), IsImport bit, Qty decimal(28, 4), Vol decimal(28, 4), Amt decimal(28, 4), MemoVN nvarchar(500),
    iRow int, ItemName nvarchar(250), InvUMID nvarchar(50), VolUMID nvarchar(50), ItemGrpID nvarchar(50), GroupID nvarchar(120))
AS
BEGIN
    DECLARE @IsStore bit, @IsAcct bit, @IsGrp bit
    SET @IsStore = CASE WHEN EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID') THEN 1 ELSE 0 END
    SET @IsAcct = CASE WHEN EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID') THEN 1 ELSE 0 END
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    INSERT INTO @Line
    SELECT L.MRowID, L.RowID, L.TransID, L.DocumentID, L.DocumentDate, L.BranchID, L.ObjectID, L.StoreID, ISNULL(L.LocationID, ''), L.ItemID,
        ISNULL(L.ColorID, ''), ISNULL(L.ItemSize, '0'), L.InvAcctID, L.IsImport, CASE WHEN L.IsImport = 1 THEN L.InvQty ELSE -L.InvQty END,
        CASE WHEN L.IsImport = 1 THEN L.VolQty ELSE -L.VolQty END, CASE WHEN L.IsImport = 1 THEN L.CostAmt ELSE -L.CostAmt END, L.MemoVN, L.iRow,
        I.ItemName, I.InvUMID, I.VolUMID, ISNULL(I.ItemGrpID, ''),
        CASE @iGroup WHEN 1 THEN ISNULL(I.ItemGrpID, '') WHEN 2 THEN ISNULL(L.InvAcctID, '') WHEN 3 THEN L.StoreID
            ELSE L.StoreID + ' / ' + ISNULL(L.LocationID, '') END
    FROM IV_ftItemLine(@Date1, @Date2) L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE L.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%') AND (ISNULL(@iData, 0) = 0 OR L.iData = @iData)
        AND L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsStore = 0 OR L.StoreID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID'))
        AND (@IsAcct = 0 OR L.InvAcctID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID'))
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    RETURN
END
GO
-- The name of a group key (item group, account, store).
CREATE FUNCTION IV_fGroupName (@iGroup tinyint, @GroupID nvarchar(120))
RETURNS nvarchar(250)
AS
BEGIN
    RETURN CASE @iGroup WHEN 1 THEN (SELECT ItemGrpName FROM CF_tblItemGrpList WHERE ItemGrpID = @GroupID)
        WHEN 2 THEN (SELECT AccountName FROM CF_tblAccountList WHERE AccountID = @GroupID)
        WHEN 3 THEN (SELECT StoreName FROM CF_tblStoreList WHERE StoreID = @GroupID) ELSE @GroupID END
END
GO
-- IVX11: opening, in, out and closing of each item by group; without transfers (@IsIT 0) the moves leave out IT, TE, TI.
CREATE PROCEDURE IV_rptItemStoreTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @IsIT bit = 1, @iDetail tinyint = 0, @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, dbo.IV_fGroupName(@iGroup, L.GroupID) AS GroupName, L.ItemID, L.ItemName, L.InvUMID, L.VolUMID,
        SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Qty ELSE 0 END) AS OpenQty, SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Vol ELSE 0 END) AS OpenVol,
        SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Amt ELSE 0 END) AS OpenAmt,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 AND (@IsIT = 1 OR L.TransID NOT IN ('IT', 'TE', 'TI')) THEN L.Qty ELSE 0 END) AS ImpQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 AND (@IsIT = 1 OR L.TransID NOT IN ('IT', 'TE', 'TI')) THEN L.Vol ELSE 0 END) AS ImpVol,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 AND (@IsIT = 1 OR L.TransID NOT IN ('IT', 'TE', 'TI')) THEN L.Amt ELSE 0 END) AS ImpAmt,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 AND (@IsIT = 1 OR L.TransID NOT IN ('IT', 'TE', 'TI')) THEN -L.Qty ELSE 0 END) AS ExpQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 AND (@IsIT = 1 OR L.TransID NOT IN ('IT', 'TE', 'TI')) THEN -L.Vol ELSE 0 END) AS ExpVol,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 AND (@IsIT = 1 OR L.TransID NOT IN ('IT', 'TE', 'TI')) THEN -L.Amt ELSE 0 END) AS ExpAmt,
        SUM(L.Qty) AS EndQty, SUM(L.Vol) AS EndVol, SUM(L.Amt) AS EndAmt
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @Date2, @ItemID, @iData, @iGroup) L
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.VolUMID
    ORDER BY L.GroupID, L.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemStoreTrial'
END
GO
-- IVX12: the stock of each item by group on @DateEnd, at its average cost.
CREATE PROCEDURE IV_rptItemStoreEnd @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iGroup tinyint = 3,
    @iDetail tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, dbo.IV_fGroupName(@iGroup, L.GroupID) AS GroupName, L.ItemID, L.ItemName, L.InvUMID, L.VolUMID, SUM(L.Qty) AS EndQty,
        SUM(L.Vol) AS EndVol, SUM(L.Amt) AS EndAmt, CASE WHEN SUM(L.Qty) = 0 THEN 0 ELSE SUM(L.Amt) / SUM(L.Qty) END AS InvCost
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, @iGroup) L
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.VolUMID
    HAVING SUM(L.Qty) <> 0 OR SUM(L.Amt) <> 0
    ORDER BY L.GroupID, L.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemStoreEnd'
END
GO
-- IVX13 (and IVX14 through @TempName): each item's opening balance, then its lines of the period in date order, a day's
-- receipts before its issues, with the running balance.
CREATE PROCEDURE IV_rptItemStoreDetail @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iDetail tinyint = 0, @iGroup tinyint = 3, @OutputName nvarchar(100), @TempName nvarchar(100) = '_IV_tmpItemStoreDetail'
AS
BEGIN
    CREATE TABLE #d (iSeq int IDENTITY(1, 1), GroupID nvarchar(120), ItemID nvarchar(50), ItemName nvarchar(250), InvUMID nvarchar(50),
        DocumentDate datetime NULL, DocumentID nvarchar(50) NULL, TransID nvarchar(50) NULL, ObjectID nvarchar(50) NULL, MemoVN nvarchar(500) NULL,
        ImpQty decimal(28, 4), ImpAmt decimal(28, 4), ExpQty decimal(28, 4), ExpAmt decimal(28, 4), Qty decimal(28, 4), Amt decimal(28, 4))
    SELECT * INTO #l FROM IV_ftReportLine(@SessionID, '1900-01-01', @Date2, @ItemID, @iData, @iGroup)
    INSERT INTO #d (GroupID, ItemID, ItemName, InvUMID, DocumentDate, DocumentID, TransID, ObjectID, MemoVN, ImpQty, ImpAmt, ExpQty, ExpAmt, Qty, Amt)
    SELECT X.GroupID, X.ItemID, X.ItemName, X.InvUMID, X.DocumentDate, X.DocumentID, X.TransID, X.ObjectID, X.MemoVN, X.ImpQty, X.ImpAmt, X.ExpQty,
        X.ExpAmt, X.Qty, X.Amt
    FROM (SELECT GroupID, ItemID, ItemName, InvUMID, NULL AS DocumentDate, '' AS DocumentID, '' AS TransID, '' AS ObjectID,
            N'Số dư đầu kỳ' AS MemoVN, 0 AS ImpQty, 0 AS ImpAmt, 0 AS ExpQty, 0 AS ExpAmt, SUM(CASE WHEN DocumentDate < @Date1 THEN Qty ELSE 0 END) AS Qty,
            SUM(CASE WHEN DocumentDate < @Date1 THEN Amt ELSE 0 END) AS Amt, 0 AS iRow, '' AS RowID, 1 AS IsImport
        FROM #l GROUP BY GroupID, ItemID, ItemName, InvUMID
        UNION ALL
        SELECT GroupID, ItemID, ItemName, InvUMID, DocumentDate, DocumentID, TransID, ObjectID, MemoVN, CASE WHEN IsImport = 1 THEN Qty ELSE 0 END,
            CASE WHEN IsImport = 1 THEN Amt ELSE 0 END, CASE WHEN IsImport = 0 THEN -Qty ELSE 0 END, CASE WHEN IsImport = 0 THEN -Amt ELSE 0 END, Qty, Amt,
            iRow, RowID, IsImport
        FROM #l WHERE DocumentDate >= @Date1) X
    ORDER BY X.GroupID, X.ItemID, X.DocumentDate, X.IsImport DESC, X.DocumentID, X.iRow, X.RowID
    SELECT D.GroupID, dbo.IV_fGroupName(@iGroup, D.GroupID) AS GroupName, D.ItemID, D.ItemName, D.InvUMID, D.DocumentDate, D.DocumentID, D.TransID,
        D.ObjectID, D.MemoVN, D.ImpQty, D.ImpAmt, D.ExpQty, D.ExpAmt,
        (SELECT SUM(E.Qty) FROM #d E WHERE E.GroupID = D.GroupID AND E.ItemID = D.ItemID AND E.iSeq <= D.iSeq) AS BalQty,
        (SELECT SUM(E.Amt) FROM #d E WHERE E.GroupID = D.GroupID AND E.ItemID = D.ItemID AND E.iSeq <= D.iSeq) AS BalAmt, D.iSeq AS iRow
    INTO #rpt
    FROM #d D ORDER BY D.iSeq
    EXEC IV_spReportOut @OutputName, @TempName
END
GO
CREATE PROCEDURE IV_rptItemStoreCard @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iDetail tinyint = 0, @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
    EXEC IV_rptItemStoreDetail @SessionID, @Date1, @Date2, @ItemID, @iData, @iDetail, @iGroup, @OutputName, '_IV_tmpItemStoreCard'
GO
-- IVX22: the balance each item opens the period @PeriodID with.
CREATE PROCEDURE IV_rptItemBalHistory @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Date1 datetime
    SELECT @Date1 = Date1 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    SELECT @PeriodID AS PeriodID, L.GroupID, dbo.IV_fGroupName(@iGroup, L.GroupID) AS GroupName, L.ItemID, L.ItemName, L.InvUMID, L.VolUMID,
        SUM(L.Qty) AS OpenQty, SUM(L.Vol) AS OpenVol, SUM(L.Amt) AS OpenAmt
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, '1900-01-01', DATEADD(day, -1, @Date1), @ItemID, @iData, @iGroup) L
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.VolUMID
    HAVING SUM(L.Qty) <> 0 OR SUM(L.Amt) <> 0
    ORDER BY L.GroupID, L.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemBalHistory'
END
GO
-- IVX17: the stock on @DateEnd by age, taken from the latest receipts (first in, first out): within 30, 60, 90, 180 days
-- and older.
CREATE PROCEDURE IV_rptItemStoreAged @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT * INTO #l FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, @iGroup)
    SELECT GroupID, ItemID, ItemName, InvUMID, SUM(Qty) AS EndQty, SUM(Amt) AS EndAmt INTO #e FROM #l
    GROUP BY GroupID, ItemID, ItemName, InvUMID HAVING SUM(Qty) > 0
    -- Each receipt keeps what the later receipts have not already taken of the stock.
    SELECT R.GroupID, R.ItemID, DATEDIFF(day, R.DocumentDate, @DateEnd) AS iDay,
        CASE WHEN E.EndQty - ISNULL((SELECT SUM(N.Qty) FROM #l N WHERE N.GroupID = R.GroupID AND N.ItemID = R.ItemID AND N.IsImport = 1
            AND (N.DocumentDate > R.DocumentDate OR (N.DocumentDate = R.DocumentDate AND N.RowID > R.RowID))), 0) >= R.Qty THEN R.Qty
        ELSE E.EndQty - ISNULL((SELECT SUM(N.Qty) FROM #l N WHERE N.GroupID = R.GroupID AND N.ItemID = R.ItemID AND N.IsImport = 1
            AND (N.DocumentDate > R.DocumentDate OR (N.DocumentDate = R.DocumentDate AND N.RowID > R.RowID))), 0) END AS Qty
    INTO #a
    FROM #l R INNER JOIN #e E ON E.GroupID = R.GroupID AND E.ItemID = R.ItemID WHERE R.IsImport = 1
    SELECT E.GroupID, dbo.IV_fGroupName(@iGroup, E.GroupID) AS GroupName, E.ItemID, E.ItemName, E.InvUMID, E.EndQty, E.EndAmt,
        ISNULL(SUM(CASE WHEN A.iDay <= 30 AND A.Qty > 0 THEN A.Qty ELSE 0 END), 0) AS Qty30,
        ISNULL(SUM(CASE WHEN A.iDay BETWEEN 31 AND 60 AND A.Qty > 0 THEN A.Qty ELSE 0 END), 0) AS Qty60,
        ISNULL(SUM(CASE WHEN A.iDay BETWEEN 61 AND 90 AND A.Qty > 0 THEN A.Qty ELSE 0 END), 0) AS Qty90,
        ISNULL(SUM(CASE WHEN A.iDay BETWEEN 91 AND 180 AND A.Qty > 0 THEN A.Qty ELSE 0 END), 0) AS Qty180,
        ISNULL(SUM(CASE WHEN A.iDay > 180 AND A.Qty > 0 THEN A.Qty ELSE 0 END), 0) AS QtyOver
    INTO #rpt
    FROM #e E LEFT JOIN #a A ON A.GroupID = E.GroupID AND A.ItemID = E.ItemID
    GROUP BY E.GroupID, E.ItemID, E.ItemName, E.InvUMID, E.EndQty, E.EndAmt
    ORDER BY E.GroupID, E.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemStoreAged'
END
GO
-- IVX18: items held through the whole period: stock at its start and nothing issued during it.
CREATE PROCEDURE IV_rptItemStoreCircled @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, dbo.IV_fGroupName(@iGroup, L.GroupID) AS GroupName, L.ItemID, L.ItemName, L.InvUMID,
        SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Qty ELSE 0 END) AS OpenQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 THEN L.Qty ELSE 0 END) AS ImpQty, SUM(L.Qty) AS EndQty, SUM(L.Amt) AS EndAmt,
        MAX(CASE WHEN L.IsImport = 1 THEN L.DocumentDate END) AS LastImpDate
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @Date2, @ItemID, @iData, @iGroup) L
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID
    HAVING SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Qty ELSE 0 END) > 0
        AND SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 THEN 1 ELSE 0 END) = 0
    ORDER BY L.GroupID, L.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemStoreCircled'
END
GO
-- IVX19: the goods received in the period (purchases, imports, transfers in), document by document.
CREATE PROCEDURE IV_rptItemImportExport @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, dbo.IV_fGroupName(@iGroup, L.GroupID) AS GroupName, L.DocumentDate, L.DocumentID, L.TransID, L.ObjectID, O.ObjectName,
        L.StoreID, L.ItemID, L.ItemName, L.InvUMID, L.Qty AS InvQty, L.Vol AS VolQty, L.Amt AS CostAmt, L.MemoVN
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, @Date1, @Date2, @ItemID, @iData, @iGroup) L LEFT JOIN CF_tblObjectList O ON O.ObjectID = L.ObjectID
    WHERE L.IsImport = 1 AND L.TransID <> 'IT'
    ORDER BY L.GroupID, L.DocumentDate, L.DocumentID, L.iRow
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemImportExport'
END
GO
-- IVX31: goods on the way between branches on @Date2: exported (TE) up to it and not yet received (TI).
CREATE PROCEDURE IV_rptItemStoreTrialTrans @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, dbo.IV_fGroupName(@iGroup, L.GroupID) AS GroupName, L.DocumentDate, L.DocumentID, L.BranchID, G.ITBranchID, L.StoreID,
        L.ItemID, L.ItemName, L.InvUMID, -L.Qty AS InvQtyTE,
        ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R INNER JOIN IV_tblTransferItem T ON T.MRowID = R.MRowID
            WHERE R.ITDRowID = L.RowID AND T.DocumentDate <= @Date2), 0) AS InvQtyTI,
        -L.Qty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R INNER JOIN IV_tblTransferItem T ON T.MRowID = R.MRowID
            WHERE R.ITDRowID = L.RowID AND T.DocumentDate <= @Date2), 0) AS InvQtyTrans, -L.Amt AS CostAmt
    INTO #t
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @Date2, @ItemID, @iData, @iGroup) L INNER JOIN IV_tblTransferItem G ON G.MRowID = L.MRowID
    WHERE L.TransID = 'TE' AND L.IsImport = 0
    SELECT *, CASE WHEN InvQtyTE = 0 THEN 0 ELSE CostAmt * InvQtyTrans / InvQtyTE END AS AmtTrans INTO #rpt FROM #t WHERE InvQtyTrans <> 0
    ORDER BY GroupID, DocumentDate, DocumentID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemStoreTrialTrans'
END
GO
-- IVX49: the @iTop items holding most (@iOption 1) or least (2) stock on @DateEnd by value (@iValue 1), quantity (2) or
-- quantity in the second unit (3).
CREATE PROCEDURE IV_rptItemStoreTop @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iOption tinyint = 1,
    @iValue tinyint = 1, @iTop int = 10, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, L.VolUMID, SUM(L.Qty) AS EndQty, SUM(L.Vol) AS EndVol, SUM(L.Amt) AS EndAmt,
        CASE @iValue WHEN 2 THEN SUM(L.Qty) WHEN 3 THEN SUM(L.Vol) ELSE SUM(L.Amt) END AS TopValue
    INTO #e
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 1) L
    GROUP BY L.ItemID, L.ItemName, L.InvUMID, L.VolUMID HAVING SUM(L.Qty) > 0
    SELECT TOP (@iTop) * INTO #rpt FROM #e ORDER BY CASE WHEN @iOption = 2 THEN TopValue ELSE -TopValue END, ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpItemStoreTop'
END
GO
-- IVX15: stock on @DateEnd against the safety levels, by item (SafetyStockI) or item group (SafetyStockG), for the stores
-- together (@iStore 1) or each store (3), measured in quantity (@iValue 1) or value (2); @iOption 1 below the minimum,
-- 2 above the maximum, 3 within both, 4 outside them.
CREATE PROCEDURE IV_rptSafetyStockI @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iStore tinyint = 1,
    @iValue tinyint = 1, @iOption tinyint = 1, @OutputName nvarchar(100), @IsGroup bit = 0
AS
BEGIN
    SELECT CASE WHEN @iStore = 1 THEN '' ELSE L.StoreID END AS StoreID, CASE WHEN @IsGroup = 1 THEN L.ItemGrpID ELSE L.ItemID END AS ItemID,
        SUM(L.Qty) AS EndQty, SUM(L.Amt) AS EndAmt
    INTO #e
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 3) L
    GROUP BY CASE WHEN @iStore = 1 THEN '' ELSE L.StoreID END, CASE WHEN @IsGroup = 1 THEN L.ItemGrpID ELSE L.ItemID END
    SELECT CASE WHEN @iStore = 1 THEN '' ELSE S.StoreID END AS StoreID, CASE WHEN @IsGroup = 1 THEN ISNULL(I.ItemGrpID, '') ELSE S.ItemID END AS ItemID,
        SUM(S.InvQtyMin) AS InvQtyMin, SUM(S.InvQtyMax) AS InvQtyMax
    INTO #s
    FROM IV_tblSafetyStock S INNER JOIN CF_tblItemList I ON I.ItemID = S.ItemID WHERE S.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
    GROUP BY CASE WHEN @iStore = 1 THEN '' ELSE S.StoreID END, CASE WHEN @IsGroup = 1 THEN ISNULL(I.ItemGrpID, '') ELSE S.ItemID END
    SELECT S.StoreID, S.ItemID, CASE WHEN @IsGroup = 1 THEN G.ItemGrpName ELSE I.ItemName END AS ItemName, I.InvUMID, S.InvQtyMin, S.InvQtyMax,
        ISNULL(E.EndQty, 0) AS EndQty, ISNULL(E.EndAmt, 0) AS EndAmt,
        CASE WHEN @iValue = 2 THEN ISNULL(E.EndAmt, 0) ELSE ISNULL(E.EndQty, 0) END AS EndValue
    INTO #v
    FROM #s S LEFT JOIN #e E ON E.StoreID = S.StoreID AND E.ItemID = S.ItemID LEFT JOIN CF_tblItemList I ON I.ItemID = S.ItemID
        LEFT JOIN CF_tblItemGrpList G ON G.ItemGrpID = S.ItemID
    SELECT *, CASE WHEN EndValue < InvQtyMin THEN EndValue - InvQtyMin WHEN EndValue > InvQtyMax THEN EndValue - InvQtyMax ELSE 0 END AS DiffValue
    INTO #rpt
    FROM #v
    WHERE (@iOption = 1 AND EndValue < InvQtyMin) OR (@iOption = 2 AND EndValue > InvQtyMax)
        OR (@iOption = 3 AND EndValue BETWEEN InvQtyMin AND InvQtyMax) OR (@iOption = 4 AND (EndValue < InvQtyMin OR EndValue > InvQtyMax))
    ORDER BY StoreID, ItemID
    EXEC IV_spReportOut @OutputName, CASE WHEN @IsGroup = 1 THEN '_IV_tmpSafetyStockG' ELSE '_IV_tmpSafetyStockI' END
END
GO
CREATE PROCEDURE IV_rptSafetyStockG @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iStore tinyint = 1,
    @iValue tinyint = 1, @iOption tinyint = 1, @OutputName nvarchar(100)
AS
    EXEC IV_rptSafetyStockI @SessionID, @DateEnd, @ItemID, @iData, @iStore, @iValue, @iOption, @OutputName, 1
GO
-- IVX16: the stock on @DateEnd with what is still to come in from purchase orders (@IsPO) and production orders' goods
-- (@IsPMF), and still to go out to sales orders (@IsSO) and as production orders' materials (@IsPMD).
CREATE PROCEDURE IV_rptVirtualBalance @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @IsPO bit = 1,
    @IsSO bit = 1, @IsPMF bit = 1, @IsPMD bit = 1, @iDetail tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, SUM(L.Qty) AS EndQty, CONVERT(decimal(28, 4), 0) AS POQty, CONVERT(decimal(28, 4), 0) AS SOQty,
        CONVERT(decimal(28, 4), 0) AS PMFQty, CONVERT(decimal(28, 4), 0) AS PMDQty
    INTO #v
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 3) L GROUP BY L.ItemID
    INSERT INTO #v
    SELECT D.ItemID, 0, D.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM PI_tblPurchasingItemDetail R WHERE R.PODRowID = D.RowID), 0), 0, 0, 0
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID
    WHERE @IsPO = 1 AND P.IsClosed = 0 AND P.DocumentDate <= @DateEnd AND D.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO #v
    SELECT D.ItemID, 0, 0, D.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM SI_tblSellingItemDetail R WHERE R.SODRowID = D.RowID), 0), 0, 0
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID
    WHERE @IsSO = 1 AND S.IsClosed = 0 AND S.DocumentDate <= @DateEnd AND D.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO #v
    SELECT F.FItemID, 0, 0, 0, F.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblIEInventoryDetail R INNER JOIN IV_tblIEInventory G ON G.MRowID = R.MRowID
        WHERE G.TransID = 'II' AND R.PMFRowID = F.RowID AND R.ItemID = F.FItemID), 0), 0
    FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder P ON P.MRowID = F.MRowID
    WHERE @IsPMF = 1 AND P.IsClosed = 0 AND P.DocumentDate <= @DateEnd AND F.FItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO #v
    SELECT M.MItemID, 0, 0, 0, 0, M.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblIEInventoryDetail R INNER JOIN IV_tblIEInventory G ON G.MRowID = R.MRowID
        WHERE G.TransID = 'IE' AND R.PMMRowID = M.MRowID AND R.ItemID = M.MItemID), 0)
    FROM PM_tblProductionOrderM M INNER JOIN PM_tblProductionOrder P ON P.MRowID = M.MRowID
    WHERE @IsPMD = 1 AND P.IsClosed = 0 AND P.DocumentDate <= @DateEnd AND M.MItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    SELECT V.ItemID, I.ItemName, I.InvUMID, SUM(V.EndQty) AS EndQty, SUM(V.POQty) AS POQty, SUM(V.PMFQty) AS PMFQty, SUM(V.SOQty) AS SOQty,
        SUM(V.PMDQty) AS PMDQty, SUM(V.EndQty) + SUM(V.POQty) + SUM(V.PMFQty) - SUM(V.SOQty) - SUM(V.PMDQty) AS VirtualQty
    INTO #rpt
    FROM #v V INNER JOIN CF_tblItemList I ON I.ItemID = V.ItemID
    GROUP BY V.ItemID, I.ItemName, I.InvUMID
    ORDER BY V.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpVirtualBalance'
END
GO
-- IVX20: the exports from branch @BranchID1 to @BranchID2 in the period and what the imports received of each line; only
-- those not yet received in full (@iOption 1) or all (2).
CREATE PROCEDURE IV_rptTransferCheck @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @BranchID1 nvarchar(50), @BranchID2 nvarchar(50),
    @ItemID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.BranchID, G.ITBranchID, G.DocumentDate, G.DocumentID, G.MemoVN, D.ItemID, I.ItemName, I.InvUMID, D.StoreID1, D.StoreID2,
        D.InvQty AS InvQtyTE, ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R WHERE R.ITDRowID = D.RowID), 0) AS InvQtyTI,
        D.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM IV_tblTransferItemDetail R WHERE R.ITDRowID = D.RowID), 0) AS InvQtyRM,
        (SELECT MAX(T.DocumentID) FROM IV_tblTransferItemDetail R INNER JOIN IV_tblTransferItem T ON T.MRowID = R.MRowID WHERE R.ITDRowID = D.RowID) AS TIID
    INTO #t
    FROM IV_tblTransferItemDetail D INNER JOIN IV_tblTransferItem G ON G.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.TransID = 'TE' AND G.DocumentDate BETWEEN @Date1 AND @Date2 AND G.BranchID LIKE ISNULL(NULLIF(@BranchID1, ''), '%')
        AND ISNULL(G.ITBranchID, '') LIKE ISNULL(NULLIF(@BranchID2, ''), '%') AND D.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID')
            OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID')
            OR (SELECT COUNT(*) FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID') = (SELECT COUNT(*) FROM CF_tblItemGrpList))
    SELECT * INTO #rpt FROM #t WHERE @iOption = 2 OR InvQtyRM <> 0 ORDER BY DocumentDate, DocumentID
    EXEC IV_spReportOut @OutputName, '_IV_tmpTransferCheck'
END
GO
-- IVX23: the combination lines of the period, those issued (@iOption 1) or received (2).
CREATE PROCEDURE IV_rptCombineReport @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%', @ItemID nvarchar(50) = '%',
    @iOption tinyint = 1, @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.ObjectID, L.BranchID, L.StoreID, L.ItemID, L.ItemName, L.InvUMID, ABS(L.Qty) AS InvQty,
        ABS(L.Amt) AS CostAmt, D.OffsetID, L.MemoVN
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, @Date1, @Date2, @ItemID, @iData, 3) L INNER JOIN IV_tblCombineDetail D ON D.RowID = L.RowID
    WHERE L.TransID = 'IC' AND L.IsImport = CASE WHEN @iOption = 2 THEN 1 ELSE 0 END AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    ORDER BY L.DocumentDate, L.DocumentID, D.OffsetID
    EXEC IV_spReportOut @OutputName, '_IV_tmpCombineReport'
END
GO
-- IVX24: the last count of each store on or before @DateEnd, line by line, the difference valued at the store's average
-- cost.
CREATE PROCEDURE IV_rptStockTaking @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iDetail tinyint = 0,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.StoreID, L.ItemID, CASE WHEN SUM(L.Qty) = 0 THEN 0 ELSE SUM(L.Amt) / SUM(L.Qty) END AS InvCost INTO #c
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 3) L GROUP BY L.StoreID, L.ItemID
    SELECT V.BranchID, V.StoreID, V.DocumentID, V.DocumentDate, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.LocationID, D.InvQtyBal,
        D.InvQty, D.InvQty - D.InvQtyBal AS InvQtyDiff, ISNULL(C.InvCost, 0) AS InvCost, (D.InvQty - D.InvQtyBal) * ISNULL(C.InvCost, 0) AS AmtDiff
    INTO #rpt
    FROM IV_tblStockTaking V INNER JOIN IV_tblStockTakingDetail D ON D.MRowID = V.MRowID INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN #c C ON C.StoreID = V.StoreID AND C.ItemID = D.ItemID
    WHERE V.DocumentDate = (SELECT MAX(X.DocumentDate) FROM IV_tblStockTaking X WHERE X.StoreID = V.StoreID AND X.BranchID = V.BranchID
            AND X.DocumentDate <= @DateEnd)
        AND D.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID')
            OR V.StoreID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID'))
    ORDER BY V.StoreID, V.DocumentID, D.iRow
    EXEC IV_spReportOut @OutputName, '_IV_tmpStockTaking'
END
GO
-- IVX25: the vouchers of the picked kinds (TransID) carried by @TransporterID in the period, line by line.
CREATE PROCEDURE IV_rptTransporter @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @TransporterID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.TransporterID, G.DevDriver, G.DevTruck, G.ObjectID INTO #g FROM IV_tblIEInventory G
    INSERT INTO #g SELECT MRowID, TransporterID, DevDriver, DevTruck, ObjectID FROM IV_tblTransferItem
    SELECT G.TransporterID, T.TransporterName, G.DevDriver, G.DevTruck, L.DocumentDate, L.DocumentID, L.TransID, L.BranchID, L.ObjectID, L.StoreID,
        L.ItemID, L.ItemName, L.InvUMID, ABS(L.Qty) AS InvQty, ABS(L.Vol) AS VolQty, L.IsImport
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, @Date1, @Date2, '%', 0, 3) L INNER JOIN #g G ON G.MRowID = L.MRowID
        LEFT JOIN CF_tblTransporterList T ON T.TransporterID = G.TransporterID
    WHERE ISNULL(G.TransporterID, '') <> '' AND G.TransporterID LIKE ISNULL(NULLIF(@TransporterID, ''), '%')
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'TransID')
            OR L.TransID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'TransID'))
    ORDER BY G.TransporterID, L.DocumentDate, L.DocumentID, L.iRow
    EXEC IV_spReportOut @OutputName, '_IV_tmpTransporter'
END
GO
-- The internal imports and exports listed line by line (@iOption 1 both, 2 imports, 3 exports).
CREATE PROCEDURE IV_rptIEImportExport @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%', @ItemID nvarchar(50) = '%',
    @iOption tinyint = 1, @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.TransID, L.DocumentDate, L.DocumentID, L.ObjectID, O.ObjectName, L.StoreID, L.ItemID, L.ItemName, L.InvUMID, ABS(L.Qty) AS InvQty,
        ABS(L.Vol) AS VolQty, CASE WHEN ABS(L.Qty) = 0 THEN 0 ELSE ABS(L.Amt) / ABS(L.Qty) END AS InvCost, ABS(L.Amt) AS CostAmt, D.InvAcctID,
        D.OffAcctID, L.MemoVN
    INTO #rpt
    FROM IV_ftReportLine(@SessionID, @Date1, @Date2, @ItemID, @iData, 3) L INNER JOIN IV_tblIEInventoryDetail D ON D.RowID = L.RowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = L.ObjectID
    WHERE L.TransID IN ('II', 'IE') AND (@iOption = 1 OR L.TransID = CASE WHEN @iOption = 2 THEN 'II' ELSE 'IE' END)
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
    ORDER BY L.TransID, L.DocumentDate, L.DocumentID, L.iRow
    EXEC IV_spReportOut @OutputName, '_IV_tmpIEImportExport'
END
GO
-- IRSV: the requests of the period line by line with what was asked, served and is left (@Fillter 1 all, 2 receipts IR,
-- 3 issues IS).
CREATE PROCEDURE IV_rptIERequired @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%', @Fillter tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.MRowID, V.TransID, V.DocumentID, V.DocumentDate, V.ExpectDate, V.BranchID, V.ObjectID, O.ObjectName, V.RQTransID, V.IVTransID, D.ItemID,
        I.ItemName, I.InvUMID, D.StoreID, D.InvQty AS InvQtyRQ, D.InvQty - P.InvQty AS InvQtyIV, P.InvQty AS InvQtyRM
    INTO #rpt
    FROM IV_tblIERequired V INNER JOIN IV_tblIERequiredDetail D ON D.MRowID = V.MRowID INNER JOIN IV_ftIERequiredOpen('%') P ON P.RowID = D.RowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID
    WHERE V.DocumentDate BETWEEN @Date1 AND @Date2 AND ISNULL(V.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
        AND (ISNULL(@Fillter, 1) = 1 OR V.TransID = CASE WHEN @Fillter = 2 THEN 'IR' ELSE 'IS' END)
        AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    ORDER BY V.DocumentDate, V.DocumentID, D.iRow
    EXEC IV_spReportOut @OutputName, '_IV_tmpIERequired'
END
GO
-- IRSP: the trucks booked for the requests of the period.
CREATE PROCEDURE IV_rptIERequiredTruck @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%', @Fillter tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT T.TransDate, T.Hour1, T.Minute1, T.Hour2, T.Minute2, T.TransporterID, C.TransporterName, C.Driver, C.RegisterNo, V.TransID, V.DocumentID,
        V.DocumentDate, V.ExpectDate, V.BranchID, V.ObjectID, O.ObjectName, T.Remarks
    INTO #rpt
    FROM IV_tblIERequiredTruck T INNER JOIN IV_tblIERequired V ON V.MRowID = T.MRowID LEFT JOIN CF_tblTransporterList C ON C.TransporterID = T.TransporterID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID
    WHERE T.TransDate BETWEEN @Date1 AND @Date2 AND ISNULL(V.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%')
        AND (ISNULL(@Fillter, 1) = 1 OR V.TransID = CASE WHEN @Fillter = 2 THEN 'IS' ELSE 'IR' END)
        AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    ORDER BY T.TransDate, T.Hour1, T.Minute1
    EXEC IV_spReportOut @OutputName, '_IV_tmpIERequiredTruck'
END
GO
-- Colour and size (IVX81-83): the stock lines by item, colour and size, or by location (@iDetail 2, @ColorID then holds
-- the location pattern), for the colours @ColorID and, with @IsSize, the sizes @ItemSize1..@ItemSize2.
CREATE FUNCTION IV_ftColorSizeLine (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50), @ColorID nvarchar(50),
    @IsSize bit, @ItemSize1 int, @ItemSize2 int, @iData tinyint, @iDetail tinyint, @iGroup tinyint)
RETURNS @Line TABLE (GroupID nvarchar(120), ItemID nvarchar(50), ItemName nvarchar(250), InvUMID nvarchar(50), DetailID nvarchar(120),
    DocumentDate datetime, DocumentID nvarchar(50), TransID nvarchar(50), ObjectID nvarchar(50), MemoVN nvarchar(500), IsImport bit,
    Qty decimal(28, 4), Vol decimal(28, 4), Amt decimal(28, 4), iRow int, RowID nvarchar(50))
AS
BEGIN
    INSERT INTO @Line
    SELECT CASE WHEN @iGroup = 4 THEN L.StoreID ELSE L.GroupID END, L.ItemID, L.ItemName, L.InvUMID,
        CASE WHEN @iDetail = 2 THEN L.LocationID ELSE L.ColorID + ' / ' + L.ItemSize END, L.DocumentDate, L.DocumentID, L.TransID, L.ObjectID,
        L.MemoVN, L.IsImport, L.Qty, L.Vol, L.Amt, L.iRow, L.RowID
    FROM IV_ftReportLine(@SessionID, @Date1, @Date2, @ItemID, @iData, CASE WHEN @iGroup = 4 THEN 3 ELSE @iGroup END) L
    WHERE (CASE WHEN @iDetail = 2 THEN L.LocationID ELSE L.ColorID END) LIKE ISNULL(NULLIF(@ColorID, ''), '%')
        AND (ISNULL(@IsSize, 0) = 0 OR CONVERT(int, L.ItemSize) BETWEEN @ItemSize1 AND @ItemSize2)
    RETURN
END
GO
CREATE PROCEDURE IV_rptColorSizeTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ColorID nvarchar(50) = '%',
    @IsSize bit = 0, @ItemSize1 int = 0, @ItemSize2 int = 0, @iData tinyint = 1, @iDetail tinyint = 1, @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID,
        SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Qty ELSE 0 END) AS OpenQty, SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Amt ELSE 0 END) AS OpenAmt,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 THEN L.Qty ELSE 0 END) AS ImpQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 THEN L.Amt ELSE 0 END) AS ImpAmt,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 THEN -L.Qty ELSE 0 END) AS ExpQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 THEN -L.Amt ELSE 0 END) AS ExpAmt, SUM(L.Qty) AS EndQty, SUM(L.Amt) AS EndAmt
    INTO #rpt
    FROM IV_ftColorSizeLine(@SessionID, '1900-01-01', @Date2, @ItemID, @ColorID, @IsSize, @ItemSize1, @ItemSize2, @iData, @iDetail, @iGroup) L
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID
    ORDER BY L.GroupID, L.ItemID, L.DetailID
    EXEC IV_spReportOut @OutputName, '_IV_tmpColorSizeTrial'
END
GO
CREATE PROCEDURE IV_rptColorSizeEnd @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ColorID nvarchar(50) = '%',
    @IsSize bit = 0, @ItemSize1 int = 0, @ItemSize2 int = 0, @iData tinyint = 1, @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID, SUM(L.Qty) AS EndQty, SUM(L.Vol) AS EndVol, SUM(L.Amt) AS EndAmt
    INTO #rpt
    FROM IV_ftColorSizeLine(@SessionID, '1900-01-01', @Date2, @ItemID, @ColorID, @IsSize, @ItemSize1, @ItemSize2, @iData, 1, @iGroup) L
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID
    HAVING SUM(L.Qty) <> 0
    ORDER BY L.GroupID, L.ItemID, L.DetailID
    EXEC IV_spReportOut @OutputName, '_IV_tmpColorSizeEnd'
END
GO
-- IVX83: the card of each item, colour and size (or location): the opening balance, then the lines with the running balance.
CREATE PROCEDURE IV_rptColorSizeCard @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ColorID nvarchar(50) = '%',
    @IsSize bit = 0, @ItemSize1 int = 0, @ItemSize2 int = 0, @iDetail tinyint = 1, @iGroup tinyint = 3, @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #d (iSeq int IDENTITY(1, 1), GroupID nvarchar(120), ItemID nvarchar(50), ItemName nvarchar(250), InvUMID nvarchar(50),
        DetailID nvarchar(120), DocumentDate datetime NULL, DocumentID nvarchar(50) NULL, TransID nvarchar(50) NULL, ObjectID nvarchar(50) NULL,
        MemoVN nvarchar(500) NULL, ImpQty decimal(28, 4), ExpQty decimal(28, 4), Qty decimal(28, 4))
    SELECT * INTO #l FROM IV_ftColorSizeLine(@SessionID, '1900-01-01', @Date2, @ItemID, @ColorID, @IsSize, @ItemSize1, @ItemSize2, @iData, @iDetail,
        @iGroup)
    INSERT INTO #d (GroupID, ItemID, ItemName, InvUMID, DetailID, DocumentDate, DocumentID, TransID, ObjectID, MemoVN, ImpQty, ExpQty, Qty)
    SELECT X.GroupID, X.ItemID, X.ItemName, X.InvUMID, X.DetailID, X.DocumentDate, X.DocumentID, X.TransID, X.ObjectID, X.MemoVN, X.ImpQty, X.ExpQty, X.Qty
    FROM (SELECT GroupID, ItemID, ItemName, InvUMID, DetailID, NULL AS DocumentDate, '' AS DocumentID, '' AS TransID, '' AS ObjectID,
            N'Số dư đầu kỳ' AS MemoVN, 0 AS ImpQty, 0 AS ExpQty, SUM(CASE WHEN DocumentDate < @Date1 THEN Qty ELSE 0 END) AS Qty, 0 AS iRow, '' AS RowID,
            1 AS IsImport
        FROM #l GROUP BY GroupID, ItemID, ItemName, InvUMID, DetailID
        UNION ALL
        SELECT GroupID, ItemID, ItemName, InvUMID, DetailID, DocumentDate, DocumentID, TransID, ObjectID, MemoVN,
            CASE WHEN IsImport = 1 THEN Qty ELSE 0 END, CASE WHEN IsImport = 0 THEN -Qty ELSE 0 END, Qty, iRow, RowID, IsImport
        FROM #l WHERE DocumentDate >= @Date1) X
    ORDER BY X.GroupID, X.ItemID, X.DetailID, X.DocumentDate, X.IsImport DESC, X.DocumentID, X.iRow, X.RowID
    SELECT D.GroupID, D.ItemID, D.ItemName, D.InvUMID, D.DetailID, D.DocumentDate, D.DocumentID, D.TransID, D.ObjectID, D.MemoVN, D.ImpQty, D.ExpQty,
        (SELECT SUM(E.Qty) FROM #d E WHERE E.GroupID = D.GroupID AND E.ItemID = D.ItemID AND E.DetailID = D.DetailID AND E.iSeq <= D.iSeq) AS BalQty,
        D.iSeq AS iRow
    INTO #rpt
    FROM #d D ORDER BY D.iSeq
    EXEC IV_spReportOut @OutputName, '_IV_tmpColorSizeCard'
END
GO
-- Lots, locations and serials (IVX51-55): the lines the stores confirmed (IME out, IMI in) with their lot, location and
-- serial; DetailID is the lot (@iDetail 1), the location (2), the serial (3) or all three (4), matching @DetailID.
CREATE FUNCTION IV_ftIMLine (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50), @iData tinyint, @iDetail tinyint,
    @DetailID nvarchar(50), @iGroup tinyint)
RETURNS @Line TABLE (GroupID nvarchar(120), BranchID nvarchar(50), StoreID nvarchar(50), ItemID nvarchar(50), ItemName nvarchar(250),
    InvUMID nvarchar(50), ColorID nvarchar(50), ItemSize nvarchar(50), ItemLot nvarchar(50), LocationID nvarchar(50), ItemSeri nvarchar(50),
    DetailID nvarchar(200), DocumentDate datetime, DocumentID nvarchar(50), TransID nvarchar(50), ObjectID nvarchar(50), IsImport bit,
    Qty decimal(28, 4), Vol decimal(28, 4), iRow int, RowID nvarchar(50))
AS
BEGIN
    DECLARE @IsStore bit
    SET @IsStore = CASE WHEN EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID') THEN 1 ELSE 0 END
    INSERT INTO @Line
    SELECT ISNULL(I.ItemGrpID, ''), C.BranchID, D.StoreID, D.ItemID, I.ItemName, I.InvUMID, ISNULL(D.ColorID, ''), ISNULL(D.ItemSize, '0'), ISNULL(D.ItemLot, ''),
        ISNULL(D.LocationID, ''), ISNULL(D.ItemSeri, ''), '', ISNULL(C.ConfirmDate, C.DocumentDate), C.DocumentID, C.TransID, C.ObjectID, D.IsImport,
        CASE WHEN D.IsImport = 1 THEN D.InvQty ELSE -D.InvQty END, CASE WHEN D.IsImport = 1 THEN D.VolQty ELSE -D.VolQty END, D.iRow, D.RowID
    FROM IV_tblIEConfirmDetail D INNER JOIN IV_tblIEConfirm C ON C.MRowID = D.MRowID INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE ISNULL(C.ConfirmDate, C.DocumentDate) BETWEEN @Date1 AND @Date2 AND D.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%')
        AND (ISNULL(@iData, 0) = 0 OR C.iData = @iData)
        AND C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsStore = 0 OR D.StoreID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID'))
    UPDATE @Line SET DetailID = CASE @iDetail WHEN 1 THEN ItemLot WHEN 2 THEN LocationID WHEN 3 THEN ItemSeri
            ELSE ItemLot + ' / ' + LocationID + ' / ' + ItemSeri END,
        GroupID = CASE @iGroup WHEN 1 THEN GroupID WHEN 2 THEN StoreID
            ELSE ItemLot + ' / ' + LocationID END
    DELETE FROM @Line WHERE DetailID NOT LIKE ISNULL(NULLIF(@DetailID, ''), '%')
    RETURN
END
GO
CREATE PROCEDURE IV_rptIMItemTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ColorID nvarchar(50) = '%',
    @IsSize bit = 0, @ItemSize1 int = 0, @ItemSize2 int = 0, @DetailID nvarchar(50) = '%', @iDetail tinyint = 4, @iGroup tinyint = 1,
    @IsDetailOnly bit = 0, @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID,
        SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Qty ELSE 0 END) AS OpenQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 1 THEN L.Qty ELSE 0 END) AS ImpQty,
        SUM(CASE WHEN L.DocumentDate >= @Date1 AND L.IsImport = 0 THEN -L.Qty ELSE 0 END) AS ExpQty, SUM(L.Qty) AS EndQty
    INTO #rpt
    FROM IV_ftIMLine(@SessionID, '1900-01-01', @Date2, @ItemID, @iData, @iDetail, @DetailID, @iGroup) L
    WHERE L.ColorID LIKE ISNULL(NULLIF(@ColorID, ''), '%') AND (ISNULL(@IsSize, 0) = 0 OR CONVERT(int, L.ItemSize) BETWEEN @ItemSize1 AND @ItemSize2)
        AND (ISNULL(@IsDetailOnly, 0) = 0 OR L.DetailID NOT IN ('', ' /  / '))
    GROUP BY L.GroupID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID
    ORDER BY L.GroupID, L.ItemID, L.DetailID
    EXEC IV_spReportOut @OutputName, '_IV_tmpIMItemTrial'
END
GO
CREATE PROCEDURE IV_rptIMItemEnd @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iGroup tinyint = 3,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.StoreID, L.ItemID, L.ItemName, L.InvUMID, L.ItemLot, L.LocationID, L.ItemSeri, SUM(L.Qty) AS EndQty, SUM(L.Vol) AS EndVol
    INTO #rpt
    FROM IV_ftIMLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 4, '%', 2) L
    GROUP BY L.StoreID, L.ItemID, L.ItemName, L.InvUMID, L.ItemLot, L.LocationID, L.ItemSeri
    HAVING SUM(L.Qty) <> 0
    ORDER BY L.StoreID, L.ItemID, L.ItemLot, L.LocationID, L.ItemSeri
    EXEC IV_spReportOut @OutputName, '_IV_tmpIMItemEnd'
END
GO
-- IVX54: the confirmed stock (by lot, location and serial summed) of each store and item on @DateEnd against the book
-- stock of its vouchers; a difference is stock not yet confirmed.
CREATE PROCEDURE IV_rptIMItemCheck @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iGroup tinyint = 3,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.StoreID, L.ItemID, SUM(L.Qty) AS InvQtyIM, CONVERT(decimal(28, 4), 0) AS InvQtyIV INTO #c
    FROM IV_ftIMLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 4, '%', 2) L GROUP BY L.StoreID, L.ItemID
    INSERT INTO #c SELECT L.StoreID, L.ItemID, 0, SUM(L.Qty)
    FROM IV_ftReportLine(@SessionID, '1900-01-01', @DateEnd, @ItemID, @iData, 3) L
    WHERE L.TransID IN ('II', 'IE', 'IT', 'TE', 'TI') GROUP BY L.StoreID, L.ItemID
    SELECT C.StoreID, C.ItemID, I.ItemName, I.InvUMID, SUM(C.InvQtyIV) AS InvQtyIV, SUM(C.InvQtyIM) AS InvQtyIM,
        SUM(C.InvQtyIV) - SUM(C.InvQtyIM) AS InvQtyDiff
    INTO #rpt
    FROM #c C INNER JOIN CF_tblItemList I ON I.ItemID = C.ItemID
    GROUP BY C.StoreID, C.ItemID, I.ItemName, I.InvUMID
    ORDER BY C.StoreID, C.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpIMItemCheck'
END
GO
CREATE PROCEDURE IV_rptIMItemImpExp @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ColorID nvarchar(50) = '%',
    @IsSize bit = 0, @ItemSize1 int = 0, @ItemSize2 int = 0, @DetailID nvarchar(50) = '%', @iDetail tinyint = 4, @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.TransID, L.ObjectID, L.StoreID, L.ItemID, L.ItemName, L.InvUMID, L.DetailID, L.ItemLot, L.LocationID,
        L.ItemSeri, CASE WHEN L.IsImport = 1 THEN L.Qty ELSE 0 END AS ImpQty, CASE WHEN L.IsImport = 0 THEN -L.Qty ELSE 0 END AS ExpQty
    INTO #rpt
    FROM IV_ftIMLine(@SessionID, @Date1, @Date2, @ItemID, @iData, @iDetail, @DetailID, 2) L
    WHERE L.ColorID LIKE ISNULL(NULLIF(@ColorID, ''), '%') AND (ISNULL(@IsSize, 0) = 0 OR CONVERT(int, L.ItemSize) BETWEEN @ItemSize1 AND @ItemSize2)
    ORDER BY L.DocumentDate, L.DocumentID, L.iRow
    EXEC IV_spReportOut @OutputName, '_IV_tmpIMItemImpExp'
END
GO
-- IVX55: the card of each item and lot: the opening balance, then the confirmed lines with the running balance.
CREATE PROCEDURE IV_rptIMItemCard @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @iGroup tinyint = 3, @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #d (iSeq int IDENTITY(1, 1), ItemID nvarchar(50), ItemName nvarchar(250), InvUMID nvarchar(50), ItemLot nvarchar(50),
        DocumentDate datetime NULL, DocumentID nvarchar(50) NULL, TransID nvarchar(50) NULL, ImpQty decimal(28, 4), ExpQty decimal(28, 4),
        Qty decimal(28, 4))
    SELECT * INTO #l FROM IV_ftIMLine(@SessionID, '1900-01-01', @Date2, @ItemID, @iData, 1, '%', 2)
    INSERT INTO #d (ItemID, ItemName, InvUMID, ItemLot, DocumentDate, DocumentID, TransID, ImpQty, ExpQty, Qty)
    SELECT X.ItemID, X.ItemName, X.InvUMID, X.ItemLot, X.DocumentDate, X.DocumentID, X.TransID, X.ImpQty, X.ExpQty, X.Qty
    FROM (SELECT ItemID, ItemName, InvUMID, ItemLot, NULL AS DocumentDate, N'Số dư đầu kỳ' AS DocumentID, '' AS TransID, 0 AS ImpQty, 0 AS ExpQty,
            SUM(CASE WHEN DocumentDate < @Date1 THEN Qty ELSE 0 END) AS Qty, 0 AS iRow, '' AS RowID, 1 AS IsImport
        FROM #l GROUP BY ItemID, ItemName, InvUMID, ItemLot
        UNION ALL
        SELECT ItemID, ItemName, InvUMID, ItemLot, DocumentDate, DocumentID, TransID, CASE WHEN IsImport = 1 THEN Qty ELSE 0 END,
            CASE WHEN IsImport = 0 THEN -Qty ELSE 0 END, Qty, iRow, RowID, IsImport
        FROM #l WHERE DocumentDate >= @Date1) X
    ORDER BY X.ItemID, X.ItemLot, X.DocumentDate, X.IsImport DESC, X.DocumentID, X.iRow, X.RowID
    SELECT D.ItemID, D.ItemName, D.InvUMID, D.ItemLot, D.DocumentDate, D.DocumentID, D.TransID, D.ImpQty, D.ExpQty,
        (SELECT SUM(E.Qty) FROM #d E WHERE E.ItemID = D.ItemID AND E.ItemLot = D.ItemLot AND E.iSeq <= D.iSeq) AS BalQty, D.iSeq AS iRow
    INTO #rpt
    FROM #d D ORDER BY D.iSeq
    EXEC IV_spReportOut @OutputName, '_IV_tmpIMItemCard'
END
GO
------------------------------------------------------------------------------------------------------------------------
-- Costing at the period's weighted average (IVZ01): each item's (and inventory account's, with @IsAcct) average over the
-- opening stock and the period's priced receipts prices the period's issues; lots (IVZ03) and serials (IVZ04) price the
-- confirmed issues from the receipts of the same lot or serial. The averages are kept for the IVX21 list.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE IV_tblInventoryAVG (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    Date1 datetime NOT NULL,
    Date2 datetime NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    InvAcctID nvarchar(50) NOT NULL,
    iData tinyint NOT NULL DEFAULT 1,
    OpenQty decimal(28, 4) NOT NULL DEFAULT 0,
    OpenAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ImpQty decimal(28, 4) NOT NULL DEFAULT 0,
    ImpAmt decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE IV_spInventoryAVGSetup_Save @InvAcctID nvarchar(50), @OffAcctID nvarchar(50)
AS
BEGIN
    DELETE FROM IV_tblInventoryAVGSetup WHERE InvAcctID = @InvAcctID
    INSERT INTO IV_tblInventoryAVGSetup (InvAcctID, OffAcctID) VALUES (@InvAcctID, @OffAcctID)
END
GO
-- One pass of the average for the branches @BranchID1 ('%': all together) over @Date1..@Date2. Receipts priced are the
-- purchases (imports of SystemID 'PI'), the transfers in when a branch stands alone, and the internal imports; @iOption
-- (the screen's "Áp giá cho phiếu nhập nội bộ") has the internal imports take the average instead (1: all, 2: those not
-- offset against work in progress 154); an issue or import of a voucher marked IsFixedCost keeps its cost.
CREATE PROCEDURE IV_spInventoryAVG_Save @Date1 datetime, @Date2 datetime, @BranchID1 nvarchar(50) = '%', @BranchID2 nvarchar(50) = '',
    @iDelEmpty tinyint = 0, @iOption tinyint = 0, @iData tinyint = 1, @IsDelEmpty bit = 0, @IsAcct bit = 0, @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @DecBase int, @DecPrice int
    SELECT @DecBase = DecBase, @DecPrice = DecPrice FROM AP_tblSetup WHERE IsActive = 1
    SELECT L.*, CASE WHEN @IsAcct = 1 THEN ISNULL(L.InvAcctID, '') ELSE '' END AS AcctKey,
        CASE WHEN L.IsImport = 1 AND L.DocumentDate >= @Date1 AND (L.SystemID = 'PI' OR (L.TransID = 'TI' AND @BranchID1 <> '%')
            OR (L.TransID = 'II' AND L.SystemID = '' AND (@iOption = 0 OR (@iOption = 2 AND EXISTS (SELECT 1 FROM IV_tblIEInventoryDetail X
                WHERE X.RowID = L.RowID AND ISNULL(X.OffAcctID, '') LIKE '154%'))))) THEN 1 ELSE 0 END AS IsPriced
    INTO #l
    FROM IV_ftItemLine('1900-01-01', @Date2) L WHERE L.BranchID LIKE ISNULL(NULLIF(@BranchID1, ''), '%') AND (ISNULL(@iData, 0) = 0 OR L.iData = @iData)
    SELECT ItemID, AcctKey, SUM(CASE WHEN DocumentDate < @Date1 THEN CASE WHEN IsImport = 1 THEN InvQty ELSE -InvQty END ELSE 0 END) AS OpenQty,
        SUM(CASE WHEN DocumentDate < @Date1 THEN CASE WHEN IsImport = 1 THEN CostAmt ELSE -CostAmt END ELSE 0 END) AS OpenAmt,
        SUM(CASE WHEN IsPriced = 1 THEN InvQty ELSE 0 END) AS ImpQty, SUM(CASE WHEN IsPriced = 1 THEN CostAmt ELSE 0 END) AS ImpAmt
    INTO #a
    FROM #l GROUP BY ItemID, AcctKey
    DELETE FROM #a WHERE OpenQty + ImpQty <= 0
    DELETE FROM IV_tblInventoryAVG WHERE Date1 = @Date1 AND Date2 = @Date2 AND BranchID = ISNULL(NULLIF(@BranchID1, ''), '%') AND iData = @iData
    INSERT INTO IV_tblInventoryAVG (RowID, Date1, Date2, BranchID, ItemID, InvAcctID, iData, OpenQty, OpenAmt, ImpQty, ImpAmt, InvCost)
    SELECT CONVERT(nvarchar(50), NEWID()), @Date1, @Date2, ISNULL(NULLIF(@BranchID1, ''), '%'), ItemID, AcctKey, @iData, OpenQty, OpenAmt, ImpQty, ImpAmt,
        ROUND((OpenAmt + ImpAmt) / (OpenQty + ImpQty), @DecPrice)
    FROM #a
    -- The period's issues (and the transfers' receiving side, which carries the cost it left with).
    SELECT L.RowID, L.TransID, L.InvQty, A.InvCost INTO #c
    FROM #l L INNER JOIN IV_tblInventoryAVG A ON A.ItemID = L.ItemID AND A.InvAcctID = L.AcctKey AND A.Date1 = @Date1 AND A.Date2 = @Date2
        AND A.BranchID = ISNULL(NULLIF(@BranchID1, ''), '%') AND A.iData = @iData
    WHERE L.DocumentDate >= @Date1 AND ((L.IsImport = 0 AND L.TransID IN ('IE', 'IT', 'TE', 'IC'))
        OR (L.IsImport = 1 AND L.TransID = 'II' AND L.SystemID = '' AND L.IsPriced = 0))
    UPDATE IV_tblIEInventoryDetail SET InvCost = (SELECT InvCost FROM #c WHERE #c.RowID = IV_tblIEInventoryDetail.RowID),
        CostAmt = ROUND(InvQty * (SELECT InvCost FROM #c WHERE #c.RowID = IV_tblIEInventoryDetail.RowID), @DecBase)
    WHERE RowID IN (SELECT RowID FROM #c WHERE TransID IN ('IE', 'II'))
        AND MRowID IN (SELECT MRowID FROM IV_tblIEInventory WHERE IsFixedCost = 0)
    UPDATE IV_tblTransferItemDetail SET InvCost = (SELECT InvCost FROM #c WHERE #c.RowID = IV_tblTransferItemDetail.RowID),
        CostAmt = ROUND(InvQty * (SELECT InvCost FROM #c WHERE #c.RowID = IV_tblTransferItemDetail.RowID), @DecBase)
    WHERE RowID IN (SELECT RowID FROM #c WHERE TransID IN ('IT', 'TE'))
        AND MRowID IN (SELECT MRowID FROM IV_tblTransferItem WHERE IsFixedCost = 0)
    UPDATE IV_tblTransferItemDetail SET InvCost = (SELECT E.InvCost FROM IV_tblTransferItemDetail E WHERE E.RowID = IV_tblTransferItemDetail.ITDRowID),
        CostAmt = ROUND(InvQty * (SELECT E.InvCost FROM IV_tblTransferItemDetail E WHERE E.RowID = IV_tblTransferItemDetail.ITDRowID), @DecBase)
    WHERE ITDRowID IN (SELECT RowID FROM #c WHERE TransID = 'TE')
    UPDATE IV_tblCombineDetail SET InvCost = (SELECT InvCost FROM #c WHERE #c.RowID = IV_tblCombineDetail.RowID),
        CostAmt = ROUND(InvQty * (SELECT InvCost FROM #c WHERE #c.RowID = IV_tblCombineDetail.RowID), @DecBase)
    WHERE RowID IN (SELECT RowID FROM #c WHERE TransID = 'IC') AND MRowID IN (SELECT MRowID FROM IV_tblCombine WHERE IsFixedCost = 0)
    -- What a combination receives costs what its issued lines of the same pairing cost, shared by quantity.
    UPDATE IV_tblCombineDetail SET CostAmt = ROUND(ISNULL((SELECT SUM(E.CostAmt) FROM IV_tblCombineDetail E WHERE E.MRowID = IV_tblCombineDetail.MRowID
            AND E.OffsetID = IV_tblCombineDetail.OffsetID AND E.IsImport = 0), 0) * InvQty
            / (SELECT SUM(R.InvQty) FROM IV_tblCombineDetail R WHERE R.MRowID = IV_tblCombineDetail.MRowID AND R.OffsetID = IV_tblCombineDetail.OffsetID
                AND R.IsImport = 1), @DecBase)
    WHERE IsImport = 1 AND InvQty <> 0 AND MRowID IN (SELECT DISTINCT D.MRowID FROM IV_tblCombineDetail D WHERE D.RowID IN (SELECT RowID FROM #c))
    UPDATE IV_tblCombineDetail SET InvCost = CostAmt / InvQty
    WHERE IsImport = 1 AND InvQty <> 0 AND MRowID IN (SELECT DISTINCT D.MRowID FROM IV_tblCombineDetail D WHERE D.RowID IN (SELECT RowID FROM #c))
END
GO
-- Takes out the clearing vouchers (SystemID 'AVG') the costing made in the period for @BranchID.
CREATE PROCEDURE IV_spInventoryAVG_Clean @Date1 datetime, @Date2 datetime, @BranchID nvarchar(50) = '%', @iData tinyint = 1
AS
BEGIN
    SELECT MRowID INTO #doc FROM IV_tblIEInventory WHERE SystemID = 'AVG' AND DocumentDate BETWEEN @Date1 AND @Date2
        AND BranchID LIKE ISNULL(NULLIF(@BranchID, ''), '%') AND iData = @iData
    DELETE FROM IV_tblIEInventoryDetail WHERE MRowID IN (SELECT MRowID FROM #doc)
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #doc)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #doc)
    DELETE FROM IV_tblIEInventory WHERE MRowID IN (SELECT MRowID FROM #doc)
END
GO
-- A clearing voucher (IE, SystemID 'AVG') dated @Date: each item (store, account) of @BranchID (or, @IsBranch 0, of all
-- branches) left with no quantity but a value gets a line of no quantity taking that value out against @OffAcctID (or the
-- account IV_tblInventoryAVGSetup sets for its inventory account).
CREATE PROCEDURE IV_spInventoryLOT_Clean @MRowID nvarchar(50), @DocumentID nvarchar(50), @Date datetime, @MemoVN nvarchar(500), @OrglID nvarchar(10),
    @OffAcctID nvarchar(50) = NULL, @BranchID nvarchar(50), @IsBranch bit = 1, @IsAcct bit = 0, @iData tinyint = 1, @CreatorID nvarchar(50)
AS
BEGIN
    SELECT L.StoreID, L.ItemID, L.InvAcctID, SUM(CASE WHEN L.IsImport = 1 THEN L.InvQty ELSE -L.InvQty END) AS Qty,
        SUM(CASE WHEN L.IsImport = 1 THEN L.CostAmt ELSE -L.CostAmt END) AS Amt
    INTO #e
    FROM IV_ftItemLine('1900-01-01', @Date) L
    WHERE (@IsBranch = 0 OR L.BranchID = @BranchID) AND (ISNULL(@iData, 0) = 0 OR L.iData = @iData)
    GROUP BY L.StoreID, L.ItemID, L.InvAcctID
    DELETE FROM #e WHERE Qty <> 0 OR Amt = 0
    IF NOT EXISTS (SELECT 1 FROM #e) RETURN
    INSERT INTO IV_tblIEInventory (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, SystemID, MemoVN, OrglID, BranchID, iData, CreatorID)
    VALUES (@MRowID, CONVERT(nvarchar(50), NEWID()), @DocumentID, @Date, CONVERT(nvarchar(7), @Date, 111), 'IE', 'AVG', @MemoVN, @OrglID, @BranchID,
        @iData, @CreatorID)
    INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, ItemID, StoreID, Factor, InvQty, VolQty, InvCost, CostAmt, InvAcctID, OffAcctID, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, E.ItemID, E.StoreID, 1, 0, 0, 0, E.Amt, E.InvAcctID,
        ISNULL(NULLIF(@OffAcctID, ''), S.OffAcctID), 0
    FROM #e E LEFT JOIN IV_tblInventoryAVGSetup S ON S.InvAcctID = E.InvAcctID
    EXEC IV_spIEInventory_Post @MRowID, @Date, @Date
END
GO
CREATE PROCEDURE IV_spInventoryAVG_Scale @MRowID nvarchar(50), @DocumentID nvarchar(50), @Date2 datetime, @MemoVN nvarchar(500), @OrglID nvarchar(10),
    @BranchID nvarchar(50), @IsBranch bit = 1, @IsAcct bit = 0, @IsClearOnly bit = 0, @iOption tinyint = 1, @iData tinyint = 1, @CreatorID nvarchar(50)
AS
    EXEC IV_spInventoryLOT_Clean @MRowID, @DocumentID, @Date2, @MemoVN, @OrglID, NULL, @BranchID, @IsBranch, @IsAcct, @iData, @CreatorID
GO
-- The vouchers of the period posted again with their new costs; a delivery's or retail bill's issue hands its cost to the
-- document's lines, whose own posting (SI_spSellingItem_Post) books it with the sale.
CREATE PROCEDURE IV_spInventoryAVG_Post @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    EXEC IV_spIEInventory_Post '%', @Date1, @Date2, @iPost
    EXEC IV_spTransferItem_Post '%', @Date1, @Date2, @iPost
    EXEC IV_spCombine_Post '%', @Date1, @Date2, @iPost
    IF ISNULL(@iPost, 1) = 0 RETURN
    UPDATE SI_tblSellingItemDetail SET InvCost = X.InvCost, AmtCost = X.CostAmt
    FROM IV_tblIEInventoryDetail X INNER JOIN IV_tblIEInventory M ON M.MRowID = X.MRowID
    WHERE X.RowID = SI_tblSellingItemDetail.RowID AND M.DocumentDate BETWEEN @Date1 AND @Date2
    EXEC SI_spSellingItem_Post '%', @Date1, @Date2, 1
END
GO
-- Issues confirmed from a lot (IVZ03) or with a serial (IVZ04) cost what the receipts confirmed into that lot, or with that
-- serial, cost a unit.
CREATE PROCEDURE IV_spInventoryLOT_Save @Date1 datetime, @Date2 datetime, @BranchID1 nvarchar(50) = '%', @BranchID2 nvarchar(50) = '', @iData tinyint = 1,
    @IsDelEmpty bit = 0, @IsAcct bit = 0, @OutputName nvarchar(100) = '', @IsSeri bit = 0
AS
BEGIN
    DECLARE @DecBase int
    SELECT @DecBase = DecBase FROM AP_tblSetup WHERE IsActive = 1
    SELECT CASE WHEN @IsSeri = 1 THEN D.ItemID + '|' + ISNULL(D.ItemSeri, '') ELSE ISNULL(D.LotID, '') END AS LotKey,
        SUM(D.InvQty * L.CostAmt / L.InvQty) / SUM(D.InvQty) AS InvCost
    INTO #k
    FROM IV_tblIEConfirmDetail D INNER JOIN IV_ftItemLine('1900-01-01', @Date2) L ON L.RowID = D.IVRowID AND L.IsImport = 1
    WHERE D.IsImport = 1 AND L.InvQty <> 0 AND D.InvQty <> 0 AND (CASE WHEN @IsSeri = 1 THEN ISNULL(D.ItemSeri, '') ELSE ISNULL(D.LotID, '') END) <> ''
    GROUP BY CASE WHEN @IsSeri = 1 THEN D.ItemID + '|' + ISNULL(D.ItemSeri, '') ELSE ISNULL(D.LotID, '') END
    SELECT D.IVRowID, SUM(D.InvQty * K.InvCost) / SUM(D.InvQty) AS InvCost INTO #c
    FROM IV_tblIEConfirmDetail D INNER JOIN IV_tblIEConfirm C ON C.MRowID = D.MRowID
        INNER JOIN #k K ON K.LotKey = CASE WHEN @IsSeri = 1 THEN D.ItemID + '|' + ISNULL(D.ItemSeri, '') ELSE ISNULL(D.LotID, '') END
    WHERE D.IsImport = 0 AND D.InvQty <> 0 AND C.DocumentDate BETWEEN @Date1 AND @Date2 AND C.BranchID LIKE ISNULL(NULLIF(@BranchID1, ''), '%')
    GROUP BY D.IVRowID
    UPDATE IV_tblIEInventoryDetail SET InvCost = (SELECT InvCost FROM #c WHERE #c.IVRowID = IV_tblIEInventoryDetail.RowID),
        CostAmt = ROUND(InvQty * (SELECT InvCost FROM #c WHERE #c.IVRowID = IV_tblIEInventoryDetail.RowID), @DecBase)
    WHERE RowID IN (SELECT IVRowID FROM #c) AND MRowID IN (SELECT MRowID FROM IV_tblIEInventory WHERE IsFixedCost = 0)
    UPDATE IV_tblTransferItemDetail SET InvCost = (SELECT InvCost FROM #c WHERE #c.IVRowID = IV_tblTransferItemDetail.RowID),
        CostAmt = ROUND(InvQty * (SELECT InvCost FROM #c WHERE #c.IVRowID = IV_tblTransferItemDetail.RowID), @DecBase)
    WHERE RowID IN (SELECT IVRowID FROM #c) AND MRowID IN (SELECT MRowID FROM IV_tblTransferItem WHERE IsFixedCost = 0)
END
GO
CREATE PROCEDURE IV_spInventorySeri_Save @Date1 datetime, @Date2 datetime, @BranchID1 nvarchar(50) = '%', @BranchID2 nvarchar(50) = '', @iData tinyint = 1,
    @OutputName nvarchar(100) = ''
AS
    EXEC IV_spInventoryLOT_Save @Date1, @Date2, @BranchID1, @BranchID2, @iData, 0, 0, @OutputName, 1
GO
-- IVX21: the averages the costing kept for the periods @PeriodID1..@PeriodID2, of each branch (@IsBranch) or of all.
CREATE PROCEDURE IV_rptInventoryAVG @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @ItemID nvarchar(50) = '%',
    @IsBranch bit = 0, @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT CONVERT(nvarchar(7), A.Date2, 111) AS PeriodID, A.Date1, A.Date2, A.BranchID, A.ItemID, I.ItemName, I.InvUMID, A.InvAcctID, A.OpenQty,
        A.OpenAmt, A.ImpQty, A.ImpAmt, A.OpenQty + A.ImpQty AS TotalQty, A.OpenAmt + A.ImpAmt AS TotalAmt, A.InvCost
    INTO #rpt
    FROM IV_tblInventoryAVG A INNER JOIN CF_tblItemList I ON I.ItemID = A.ItemID
    WHERE CONVERT(nvarchar(7), A.Date2, 111) BETWEEN @PeriodID1 AND @PeriodID2 AND A.ItemID LIKE ISNULL(NULLIF(@ItemID, ''), '%') AND A.iData = @iData
        AND ((@IsBranch = 0 AND A.BranchID = '%')
            OR (@IsBranch = 1 AND A.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')))
    ORDER BY A.Date2, A.BranchID, A.ItemID
    EXEC IV_spReportOut @OutputName, '_IV_tmpInventoryAVG'
END
GO
-- Closing stock at @DateEnd by branch, store and item (033 IV_rptItemStoreEnd02C): every receipt (purchases, stock
-- receipts, transfers in, sales returns) less every issue (sales, stock issues, transfers out) dated up to then, the
-- stock vouchers that purchases and sales post not counted again, for the branches,
-- stores and item groups picked under @SessionID and the items matching @ItemID; into z<OutputName>_IV_tmpItemStoreEnd02C.
CREATE PROCEDURE IV_rptItemStoreEnd02C @SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300), @SQL nvarchar(max)
    SET @Name = 'z' + @OutputName + '_IV_tmpItemStoreEnd02C'
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    SET @SQL = 'SELECT X.BranchID, X.StoreID, S.StoreName, X.ItemID, I.ItemName, I.InvUMID, I.ItemGrpID, SUM(X.InvQty) AS EndQty, SUM(X.Amount) AS EndAmt '
        + 'INTO [' + @Name + '] FROM ('
        + 'SELECT M.BranchID, M.DocumentDate, D.StoreID, D.ItemID, D.InvQty, D.BaseAmtBefVAT AS Amount FROM PI_tblPurchasingItem M INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = M.MRowID '
        + 'UNION ALL SELECT M.BranchID, M.DocumentDate, D.StoreID, D.ItemID, CASE WHEN M.IsST = 1 THEN D.InvQty ELSE -D.InvQty END, '
        + 'CASE WHEN M.IsST = 1 THEN D.AmtCost ELSE -D.AmtCost END FROM SI_tblSellingItem M INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = M.MRowID '
        + 'UNION ALL SELECT M.BranchID, M.DocumentDate, D.StoreID, D.ItemID, CASE WHEN M.TransID = ''IE'' THEN -D.InvQty ELSE D.InvQty END, '
        + 'CASE WHEN M.TransID = ''IE'' THEN -D.CostAmt ELSE D.CostAmt END FROM IV_tblIEInventory M INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = M.MRowID '
        + 'WHERE M.MRowID NOT IN (SELECT MRowID FROM PI_tblPurchasingItem) AND M.MRowID NOT IN (SELECT MRowID FROM SI_tblSellingItem) '
        + 'UNION ALL SELECT M.BranchID, M.DocumentDate, D.StoreID1, D.ItemID, -D.InvQty, -D.CostAmt FROM IV_tblTransferItem M INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = M.MRowID '
        + 'UNION ALL SELECT M.BranchID, M.DocumentDate, D.StoreID2, D.ItemID, D.InvQty, D.CostAmt FROM IV_tblTransferItem M INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = M.MRowID'
        + ') X INNER JOIN CF_tblItemList I ON I.ItemID = X.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = X.StoreID '
        + 'WHERE (CONVERT(date, X.DocumentDate) <= CONVERT(date, @DateEnd)) AND (X.ItemID LIKE @ItemID) '
        + 'AND X.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'') '
        + 'AND X.StoreID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''StoreID'') '
        + 'AND I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''ItemGrpID'') '
        + 'GROUP BY X.BranchID, X.StoreID, S.StoreName, X.ItemID, I.ItemName, I.InvUMID, I.ItemGrpID ORDER BY X.BranchID, X.StoreID, X.ItemID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @DateEnd datetime, @ItemID nvarchar(50)', @SessionID = @SessionID, @DateEnd = @DateEnd,
        @ItemID = @ItemID
END
GO
-- Every stock move of the saved documents, signed: imports (II) in and exports (IE) out of their store, transfers out of
-- StoreID1 and into StoreID2, combinations' lines by IsImport, production's material issues (ME, OE) out, material returns
-- (MI, OI) and finished goods (PF, OF) in, finished goods returned (OT) out. Colour and size come as text, '' and '0' when none.
CREATE VIEW IV_vwInventoryMove
AS
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID, D.ItemID, ISNULL(D.ColorID, '') AS ColorID,
        CONVERT(nvarchar(50), ISNULL(D.ItemSize, 0)) AS ItemSize, CASE WHEN G.TransID = 'II' THEN D.InvQty ELSE -D.InvQty END AS InvQty,
        CASE WHEN G.TransID = 'II' THEN D.VolQty ELSE -D.VolQty END AS VolQty
    FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID1, D.ItemID, ISNULL(D.ColorID, ''), CONVERT(nvarchar(50), ISNULL(D.ItemSize, 0)),
        -D.InvQty, -D.VolQty
    FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = G.MRowID WHERE (ISNULL(D.StoreID1, '') <> '')
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID2, D.ItemID, ISNULL(D.ColorID, ''), CONVERT(nvarchar(50), ISNULL(D.ItemSize, 0)),
        D.InvQty, D.VolQty
    FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = G.MRowID WHERE (ISNULL(D.StoreID2, '') <> '')
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID, D.ItemID, ISNULL(D.ColorID, ''), CONVERT(nvarchar(50), ISNULL(D.ItemSize, 0)),
        CASE WHEN D.IsImport = 1 THEN D.InvQty ELSE -D.InvQty END, CASE WHEN D.IsImport = 1 THEN D.VolQty ELSE -D.VolQty END
    FROM IV_tblCombine G INNER JOIN IV_tblCombineDetail D ON D.MRowID = G.MRowID
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID, D.ItemID, ISNULL(D.ColorID, ''), CONVERT(nvarchar(50), ISNULL(D.ItemSize, 0)),
        -D.InvQty, -D.VolQty
    FROM PM_tblProductionMExport G INNER JOIN PM_tblProductionMExportDetail D ON D.MRowID = G.MRowID
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID, D.ItemID, ISNULL(D.ColorID, ''), CONVERT(nvarchar(50), ISNULL(D.ItemSize, 0)),
        D.InvQty, D.VolQty
    FROM PM_tblProductionMImport G INNER JOIN PM_tblProductionMImportDetail D ON D.MRowID = G.MRowID
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID, D.FItemID, ISNULL(D.FColorID, ''), CONVERT(nvarchar(50), ISNULL(D.FItemSize, 0)),
        CASE WHEN G.TransID = 'OT' THEN -D.InvQty ELSE D.InvQty END, CASE WHEN G.TransID = 'OT' THEN -D.VolQty ELSE D.VolQty END
    FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = G.MRowID
GO
-- The stock of each store, item, colour and size as the server's IVB step (006) and the cache screen (025 AP_frmCache)
-- last computed it.
CREATE TABLE IV_tblInventoryBal (
    StoreID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    ColorID nvarchar(50) NOT NULL DEFAULT '',
    ItemSize nvarchar(50) NOT NULL DEFAULT '0',
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    CalcDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE IV_spInventoryBal_Calc3
AS
BEGIN
    DELETE FROM IV_tblInventoryBal
    INSERT INTO IV_tblInventoryBal (StoreID, ItemID, ColorID, ItemSize, InvQty, VolQty, CalcDate)
    SELECT StoreID, ItemID, ColorID, ItemSize, SUM(InvQty), SUM(VolQty), GETDATE() FROM IV_vwInventoryMove
    WHERE (ISNULL(StoreID, '') <> '') AND (ISNULL(ItemID, '') <> '')
    GROUP BY StoreID, ItemID, ColorID, ItemSize
    HAVING (SUM(InvQty) <> 0) OR (SUM(VolQty) <> 0)
END
GO
-- The instant stock (021 AP_frmIVB) of the item lines saved under @SessionID with kind @iData, in the store @StoreID
-- ('%': every store), into [z<OutputName>_IV_tmpInventoryBal].
CREATE PROCEDURE IV_rptInventoryBal @SessionID nvarchar(50), @StoreID nvarchar(50) = '%', @iData tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_IV_tmpInventoryBal'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT V.StoreID, S.StoreName, L.ItemID, I.ItemName, I.InvUMID, V.ColorID, V.ItemSize, SUM(V.InvQty) AS InvQty, SUM(V.VolQty) AS VolQty '
        + 'INTO [' + @T + '] FROM (SELECT DISTINCT ItemID, ISNULL(ColorID, '''') AS ColorID, CONVERT(nvarchar(50), ItemSize) AS ItemSize FROM AP_tblItemList '
        + 'WHERE SessionID = @SessionID AND iData = @iData) L INNER JOIN IV_vwInventoryMove V ON V.ItemID = L.ItemID AND V.ColorID = L.ColorID '
        + 'AND V.ItemSize = L.ItemSize LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = V.StoreID '
        + 'WHERE (V.StoreID LIKE @StoreID) GROUP BY V.StoreID, S.StoreName, L.ItemID, I.ItemName, I.InvUMID, V.ColorID, V.ItemSize'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @StoreID nvarchar(50), @iData tinyint', @SessionID = @SessionID, @StoreID = @StoreID, @iData = @iData
END
GO
-- The stock balances for the periods @PeriodID1..@PeriodID2 (GJ_frmReBal): the balance calculation of the stock.
CREATE PROCEDURE IV_spViewBalance_Calc2 @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7)
AS
    EXEC IV_spInventoryBal_Calc3
GO
