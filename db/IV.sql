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
    ItemSize nvarchar(50) NULL,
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
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, I.IsDimension, C.Acreage FROM IV_tblIEInventoryDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    ItemSize nvarchar(50) NULL,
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
    SET @SQL = 'SELECT G.* FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItem V ON V.MRowID = G.MRowID' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spTransferItemDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, I.IsDimension, C.Acreage, D.StoreID1 AS StoreID, D.InvAcctID1 AS InvAcctID, D.InvQty AS InvQtyRM FROM IV_tblTransferItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    ItemSize nvarchar(50) NULL,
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
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.IsDimension, C.Acreage FROM IV_tblCombineDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    ItemSize nvarchar(50) NULL,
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
    ItemSize nvarchar(50) NULL,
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
    ItemSize nvarchar(50) NULL,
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
CREATE PROCEDURE IV_spIEConfirm_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM IV_tblIEConfirm G' + dbo.AP_fWhere(@Where, '',
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE IV_spIEConfirmDetail_Load @MRowID nvarchar(50), @IsImport bit = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, S.IsLocation, I.IsLot, I.IsSeri FROM IV_tblIEConfirmDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
-- Closing stock at @DateEnd by branch, store and item (033 IV_rptItemStoreEnd02C): every receipt (purchases, stock
-- receipts, transfers in) less every issue (sales, stock issues, transfers out) dated up to then, for the branches,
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
        + 'UNION ALL SELECT M.BranchID, M.DocumentDate, D.StoreID, D.ItemID, -D.InvQty, -D.AmtCost FROM SI_tblSellingItem M INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = M.MRowID '
        + 'UNION ALL SELECT M.BranchID, M.DocumentDate, D.StoreID, D.ItemID, CASE WHEN M.TransID = ''IE'' THEN -D.InvQty ELSE D.InvQty END, '
        + 'CASE WHEN M.TransID = ''IE'' THEN -D.CostAmt ELSE D.CostAmt END FROM IV_tblIEInventory M INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = M.MRowID '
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
-- StoreID1 and into StoreID2. Colour and size come as text, '' and '0' when none.
CREATE VIEW IV_vwInventoryMove
AS
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID, D.ItemID, ISNULL(D.ColorID, '') AS ColorID,
        ISNULL(NULLIF(D.ItemSize, ''), '0') AS ItemSize, CASE WHEN G.TransID = 'II' THEN D.InvQty ELSE -D.InvQty END AS InvQty,
        CASE WHEN G.TransID = 'II' THEN D.VolQty ELSE -D.VolQty END AS VolQty
    FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID1, D.ItemID, ISNULL(D.ColorID, ''), ISNULL(NULLIF(D.ItemSize, ''), '0'),
        -D.InvQty, -D.VolQty
    FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = G.MRowID WHERE (ISNULL(D.StoreID1, '') <> '')
    UNION ALL
    SELECT G.MRowID, G.TransID, G.DocumentDate, G.BranchID, D.StoreID2, D.ItemID, ISNULL(D.ColorID, ''), ISNULL(NULLIF(D.ItemSize, ''), '0'),
        D.InvQty, D.VolQty
    FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = G.MRowID WHERE (ISNULL(D.StoreID2, '') <> '')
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
