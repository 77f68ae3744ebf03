-- FA: fixed assets and prepaid costs (018): the setup Libs JS_FASetup reads (DepStyle: the depreciation method, system
-- list 'DepStyle'), the asset cards, new assets, transfers, liquidations, depreciation and cost allocations.

CREATE TABLE FA_tblSetup (
    DepStyle nvarchar(10) NOT NULL DEFAULT '01',
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FA_spSetup_Save @DepStyle nvarchar(10)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FA_tblSetup) INSERT INTO FA_tblSetup (DepStyle) VALUES (@DepStyle)
    UPDATE FA_tblSetup SET DepStyle = @DepStyle
END
GO

-- Asset kinds with their accounts and life (FA_frmAssetList), asset statuses, and the asset cards: each asset in use,
-- its cost (FAAmt), depreciation so far (DepAmt), life and depreciated periods, where and with whom it is.
CREATE TABLE FA_tblAssetList (
    AssetID nvarchar(50) NOT NULL PRIMARY KEY,
    AssetName nvarchar(250) NULL,
    VATID nvarchar(50) NULL,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    FALife int NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FA_spAssetList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM FA_tblAssetList' + ISNULL(@Where, '') + ' ORDER BY AssetID')
GO
CREATE TABLE FA_tblStatusList (
    StatusID nvarchar(50) NOT NULL PRIMARY KEY,
    StatusName nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE FA_tblCardList (
    CardID nvarchar(50) NOT NULL PRIMARY KEY,
    CardNo nvarchar(50) NULL,
    AssetID nvarchar(50) NULL,
    AssetName nvarchar(250) NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    StatusID nvarchar(50) NULL,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    FAAmt decimal(28, 4) NOT NULL DEFAULT 0,
    DepAmt decimal(28, 4) NOT NULL DEFAULT 0,
    FALife int NOT NULL DEFAULT 0,
    DepLife int NOT NULL DEFAULT 0,
    UsedDate datetime NULL,
    Remarks nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- @Where on alias F (the card); Selected is the pick dialogs' tick (FA_frmLiquidationFAB, FA_frmAssetTransferFM).
CREATE PROCEDURE FA_spCardList_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(BIT, 0) AS Selected, F.* FROM FA_tblCardList F' + dbo.AP_fWhere(@Where, '',
        'F.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY F.CardID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- New assets (FN) and returns to the vendor (FU, saved with IsPT): aliases G (voucher) and P (its purchase or return flag).
CREATE TABLE FA_tblNewAsset (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    DebtDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    BuymanID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    ContractID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    DebtAcctID nvarchar(50) NULL,
    VATAcctID nvarchar(50) NULL,
    VATImpAcctID nvarchar(50) NULL,
    TAXImpAcctID nvarchar(50) NULL,
    ExciseAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    DevNationID nvarchar(50) NULL,
    DevAddress nvarchar(500) NULL,
    DevName nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevShipper nvarchar(250) NULL,
    DevTruck nvarchar(50) NULL,
    DevDriver nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvValue decimal(28, 4) NOT NULL DEFAULT 0,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(50) NULL,
    InvBuyer nvarchar(250) NULL,
    InvRemarks nvarchar(500) NULL,
    InvMode nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsPT bit NOT NULL DEFAULT 0,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsImport bit NOT NULL DEFAULT 0,
    IsHadVP bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FA_tblNewAssetDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    AssetID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    CardNo nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    DiscPercent decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtDisc decimal(28, 4) NOT NULL DEFAULT 0,
    ExcisePercent decimal(28, 4) NOT NULL DEFAULT 0,
    ExciseOrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ExciseBaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ImpTaxPercent decimal(28, 4) NOT NULL DEFAULT 0,
    ImpTaxOrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ImpTaxBaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    OrglAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    FALife int NOT NULL DEFAULT 0,
    UsedDate datetime NULL,
    StatusID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE FA_spNewAsset_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.*, G.ObjectID AS VenObjectID FROM FA_tblNewAsset G INNER JOIN (SELECT MRowID, IsPT FROM FA_tblNewAsset) P ON P.MRowID = G.MRowID' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spNewAssetDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, A.AssetName FROM FA_tblNewAssetDetail D LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Liquidations (FQ): the cards sold or written off.
CREATE TABLE FA_tblLiquidation (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    DebtDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    SalesmanID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    DebtAcctID nvarchar(50) NULL,
    VATAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvValue decimal(28, 4) NOT NULL DEFAULT 0,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(50) NULL,
    InvBuyer nvarchar(250) NULL,
    InvRemarks nvarchar(500) NULL,
    InvMode nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsHadSV bit NOT NULL DEFAULT 0,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FA_tblLiquidationDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    AssetID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    DiscPercent decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtDisc decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    OrglAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    FAAmt decimal(28, 4) NOT NULL DEFAULT 0,
    DepAmt decimal(28, 4) NOT NULL DEFAULT 0,
    FALife int NOT NULL DEFAULT 0,
    DepLife int NOT NULL DEFAULT 0,
    CostAcctID nvarchar(50) NULL,
    SaleAcctID nvarchar(50) NULL,
    StatusID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE FA_spLiquidation_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.*, A.CodeName AS iAppName FROM FA_tblLiquidation G LEFT JOIN dbo.AP_ftSystemList(''iApp'') A ON A.CodeID = CONVERT(nvarchar(50), G.iApp)' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spLiquidationDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, C.AssetName FROM FA_tblLiquidationDetail D LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Adjustments (FA) of cards' cost, depreciation and life; transfers (FT) of cards between departments and users.
CREATE TABLE FA_tblAdjustment (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FA_tblAdjustmentDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    FAAmt decimal(28, 4) NOT NULL DEFAULT 0,
    DepAmt decimal(28, 4) NOT NULL DEFAULT 0,
    FALife int NOT NULL DEFAULT 0,
    DepLife int NOT NULL DEFAULT 0,
    OffFAAcctID nvarchar(50) NULL,
    OffDepAcctID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE FA_spAdjustment_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM FA_tblAdjustment G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spAdjustmentDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM FA_tblAdjustmentDetail WHERE (MRowID = @MRowID) ORDER BY iRow
GO
CREATE TABLE FA_tblAssetTransfer (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FA_tblAssetTransferDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    DepartmentID1 nvarchar(50) NULL,
    DepartmentID2 nvarchar(50) NULL,
    UserID1 nvarchar(50) NULL,
    UserID2 nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE FA_spAssetTransfer_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM FA_tblAssetTransfer G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spAssetTransferDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM FA_tblAssetTransferDetail WHERE (MRowID = @MRowID) ORDER BY iRow
GO
-- Opening balances of the cards (FB).
CREATE TABLE FA_tblFAMaster (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    DocumentDate datetime NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    BranchID nvarchar(50) NULL,
    OffAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE FA_tblFAMasterDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    AssetID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    CardNo nvarchar(50) NULL,
    FAAmt decimal(28, 4) NOT NULL DEFAULT 0,
    DepAmt decimal(28, 4) NOT NULL DEFAULT 0,
    FALife int NOT NULL DEFAULT 0,
    DepLife int NOT NULL DEFAULT 0,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    UsedDate datetime NULL,
    StatusID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE FA_spFAMaster_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM FA_tblFAMaster G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.PeriodID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spFAMasterDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, A.AssetName FROM FA_tblFAMasterDetail D LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Prepaid costs to allocate over AlloLife periods (FC) and their allocations by period (FR); alias F.
CREATE TABLE FA_tblPrecostList (
    PreRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    BranchID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    AccountID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    PreAmt decimal(28, 4) NOT NULL DEFAULT 0,
    AlloAmt decimal(28, 4) NOT NULL DEFAULT 0,
    AlloLife int NOT NULL DEFAULT 0,
    ExpAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FA_spPrecostList_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT F.* FROM FA_tblPrecostList F' + dbo.AP_fWhere(@Where, '',
        'F.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY F.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE TABLE FA_tblPrecostAllo (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    PreRowID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    AlloAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ExpAcctID nvarchar(50) NULL,
    AccountID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FA_spPrecostAllo_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT F.* FROM FA_tblPrecostAllo F' + dbo.AP_fWhere(@Where, '',
        'F.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY F.PeriodID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO

------------------------------------------------------------------------------------------------------------------------
-- The documents' jobs. A screen stages its lines under @SessionID (…DetailTmp_Save, one call a line), then the header
-- procedure writes the document, moves the staged lines in, carries them onto the asset cards and posts the document to
-- the journal (GJ_tblJournalEntry, …Detail, as the stock vouchers post theirs).
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE FA_spAssetList_Save @AssetID nvarchar(50), @AssetName nvarchar(250), @VATID nvarchar(50), @FAAcctID nvarchar(50),
    @DepAcctID nvarchar(50), @ExpAcctID nvarchar(50), @FALife int, @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM FA_tblAssetList WHERE AssetID = @AssetID)
        UPDATE FA_tblAssetList SET AssetName = @AssetName, VATID = @VATID, FAAcctID = @FAAcctID, DepAcctID = @DepAcctID,
            ExpAcctID = @ExpAcctID, FALife = @FALife, IsLocked = @IsLocked WHERE AssetID = @AssetID
    ELSE
        INSERT INTO FA_tblAssetList (AssetID, AssetName, VATID, FAAcctID, DepAcctID, ExpAcctID, FALife, IsLocked, CreatorID)
        VALUES (@AssetID, @AssetName, @VATID, @FAAcctID, @DepAcctID, @ExpAcctID, @FALife, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE FA_spAssetList_Del @AssetID nvarchar(50)
AS
    DELETE FROM FA_tblAssetList WHERE AssetID = @AssetID
GO
-- The journal pairs of the opening balances, depreciation and cost allocations (the vouchers post through their
-- FA_sp..._Post): each debits AccountID and credits OffsetID by Amt (a negative Amt the other way round).
-- FA_spJournal_Write writes the entry @MRowID anew from them and clears them; pairs without both accounts or without an
-- amount are left out, and an entry left without lines is not written (a document's delete takes its entry and debt away).
CREATE TABLE FA_tblJournalTmp (
    MRowID nvarchar(50) NOT NULL,
    AccountID nvarchar(50) NULL,
    OffsetID nvarchar(50) NULL,
    Amt decimal(28, 4) NULL,
    ObjectID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE FA_spJournal_Write @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @TransID nvarchar(50),
    @BranchID nvarchar(50), @ObjectID nvarchar(50), @MemoVN nvarchar(500), @iData tinyint, @CreatorID nvarchar(50)
AS
BEGIN
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE MRowID = @MRowID
    DELETE FROM FA_tblJournalTmp WHERE MRowID = @MRowID AND (ISNULL(AccountID, '') = '' OR ISNULL(OffsetID, '') = '' OR ISNULL(Amt, 0) = 0)
    IF EXISTS (SELECT 1 FROM FA_tblJournalTmp WHERE MRowID = @MRowID)
    BEGIN
        INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, SystemID, ObjectID, MemoVN,
            iData, IsPosted, CreatorID)
        VALUES (@MRowID, CONVERT(nvarchar(50), NEWID()), ISNULL(@DocumentID, ''), @DocumentDate, @TransID, CONVERT(nvarchar(7), @DocumentDate, 111),
            @BranchID, 'FA', @ObjectID, @MemoVN, ISNULL(@iData, 1), 1, @CreatorID)
        INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
            ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
        SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, CASE WHEN Amt > 0 THEN AccountID ELSE OffsetID END,
            CASE WHEN Amt > 0 THEN OffsetID ELSE AccountID END, ISNULL(ObjectID, @ObjectID), ABS(Amt), 0, JobID, CostID, ACode1ID, ACode2ID,
            ACode3ID, ACode4ID, ACode5ID, @MemoVN, Remarks, iRow * 2 - 1
        FROM FA_tblJournalTmp WHERE MRowID = @MRowID
        INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
            ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow)
        SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, CASE WHEN Amt > 0 THEN OffsetID ELSE AccountID END,
            CASE WHEN Amt > 0 THEN AccountID ELSE OffsetID END, ISNULL(ObjectID, @ObjectID), 0, ABS(Amt), JobID, CostID, ACode1ID, ACode2ID,
            ACode3ID, ACode4ID, ACode5ID, @MemoVN, Remarks, iRow * 2
        FROM FA_tblJournalTmp WHERE MRowID = @MRowID
    END
    DELETE FROM FA_tblJournalTmp WHERE MRowID = @MRowID
END
GO
-- The cards a pick dialog ticked (FA_frmLiquidationFAB), listed under @SessionID for the caller's _Get/_Selected.
CREATE PROCEDURE FA_spCardSelected_Save @CardID nvarchar(50), @SessionID nvarchar(50)
AS
    INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID, IsRead, IsWrite) VALUES (@SessionID, 'CardID', @CardID, 1, 1)
GO

-- New assets (FN) and returns (FU, @IsPT 1). A purchase opens a card for each line (the cost: the amount before VAT, with
-- excise and import tax); a return marks the returned cards '09', the status of the cards no longer held, and
-- takes them back to the status the line keeps when the return is changed or deleted. The journal: the asset account
-- against the payable, the excise and the import tax, and the VAT against the payable (or the import VAT account); a
-- return the other way round.
CREATE TABLE FA_tblNewAssetDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    Selected bit NULL,
    RowID nvarchar(50) NULL,
    AssetID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    CardNo nvarchar(50) NULL,
    InvQty decimal(28, 4) NULL,
    InvUnit decimal(28, 4) NULL,
    OrglAmtBefDisc decimal(28, 4) NULL,
    BaseAmtBefDisc decimal(28, 4) NULL,
    DiscPercent decimal(28, 4) NULL,
    OrglAmtDisc decimal(28, 4) NULL,
    BaseAmtDisc decimal(28, 4) NULL,
    ExcisePercent decimal(28, 4) NULL,
    ExciseOrglAmt decimal(28, 4) NULL,
    ExciseBaseAmt decimal(28, 4) NULL,
    ImpTaxPercent decimal(28, 4) NULL,
    ImpTaxOrglAmt decimal(28, 4) NULL,
    ImpTaxBaseAmt decimal(28, 4) NULL,
    VATID nvarchar(50) NULL,
    OrglAmtBefVAT decimal(28, 4) NULL,
    BaseAmtBefVAT decimal(28, 4) NULL,
    OrglAmtVAT decimal(28, 4) NULL,
    BaseAmtVAT decimal(28, 4) NULL,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    FALife int NULL,
    UsedDate datetime NULL,
    StatusID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE FA_spNewAssetDetailTmp_Save @Selected bit = 1, @SRowID nvarchar(50), @AssetID nvarchar(50), @CardID nvarchar(50),
    @CardNo nvarchar(50), @InvQty decimal(28, 4), @InvUnit decimal(28, 4), @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4),
    @DiscPercent decimal(28, 4), @OrglAmtDisc decimal(28, 4), @BaseAmtDisc decimal(28, 4), @ExcisePercent decimal(28, 4),
    @ExciseOrglAmt decimal(28, 4), @ExciseBaseAmt decimal(28, 4), @ImpTaxPercent decimal(28, 4), @ImpTaxOrglAmt decimal(28, 4),
    @ImpTaxBaseAmt decimal(28, 4), @VATID nvarchar(50), @OrglAmtBefVAT decimal(28, 4), @BaseAmtBefVAT decimal(28, 4),
    @OrglAmtVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4), @FAAcctID nvarchar(50), @DepAcctID nvarchar(50), @ExpAcctID nvarchar(50),
    @FALife int, @UsedDate datetime, @StatusID nvarchar(50), @DepartmentID nvarchar(50), @UserID nvarchar(50), @Remarks nvarchar(500),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO FA_tblNewAssetDetailTmp (SessionID, Selected, RowID, AssetID, CardID, CardNo, InvQty, InvUnit, OrglAmtBefDisc, BaseAmtBefDisc,
        DiscPercent, OrglAmtDisc, BaseAmtDisc, ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID,
        OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, FAAcctID, DepAcctID, ExpAcctID, FALife, UsedDate, StatusID, DepartmentID, UserID,
        Remarks, iRow)
    VALUES (@SessionID, ISNULL(@Selected, 1), @SRowID, @AssetID, @CardID, @CardNo, @InvQty, @InvUnit, @OrglAmtBefDisc, @BaseAmtBefDisc,
        @DiscPercent, @OrglAmtDisc, @BaseAmtDisc, @ExcisePercent, @ExciseOrglAmt, @ExciseBaseAmt, @ImpTaxPercent, @ImpTaxOrglAmt, @ImpTaxBaseAmt,
        @VATID, @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT, @FAAcctID, @DepAcctID, @ExpAcctID, @FALife, @UsedDate, @StatusID,
        @DepartmentID, @UserID, @Remarks, @iRow)
GO
-- The purchase lines a return picked (FA_frmReturnAssetFAB), as new lines of the return.
CREATE PROCEDURE FA_spReturnAsset_Get @SessionID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.AssetID, A.AssetName, T.CardID, T.CardNo, ISNULL(T.InvQty, 0) AS InvQty,
        ISNULL(T.InvUnit, 0) AS InvUnit, ISNULL(T.OrglAmtBefDisc, 0) AS OrglAmtBefDisc, ISNULL(T.BaseAmtBefDisc, 0) AS BaseAmtBefDisc,
        ISNULL(T.DiscPercent, 0) AS DiscPercent, ISNULL(T.OrglAmtDisc, 0) AS OrglAmtDisc, ISNULL(T.BaseAmtDisc, 0) AS BaseAmtDisc,
        ISNULL(T.ExcisePercent, 0) AS ExcisePercent, ISNULL(T.ExciseOrglAmt, 0) AS ExciseOrglAmt, ISNULL(T.ExciseBaseAmt, 0) AS ExciseBaseAmt,
        ISNULL(T.ImpTaxPercent, 0) AS ImpTaxPercent, ISNULL(T.ImpTaxOrglAmt, 0) AS ImpTaxOrglAmt, ISNULL(T.ImpTaxBaseAmt, 0) AS ImpTaxBaseAmt,
        T.VATID, ISNULL(T.OrglAmtBefVAT, 0) AS OrglAmtBefVAT, ISNULL(T.BaseAmtBefVAT, 0) AS BaseAmtBefVAT, ISNULL(T.OrglAmtVAT, 0) AS OrglAmtVAT,
        ISNULL(T.BaseAmtVAT, 0) AS BaseAmtVAT, ISNULL(T.OrglAmtBefVAT, 0) + ISNULL(T.OrglAmtVAT, 0) AS OrglAmtAftVAT,
        ISNULL(T.BaseAmtBefVAT, 0) + ISNULL(T.BaseAmtVAT, 0) AS BaseAmtAftVAT, T.FAAcctID, T.DepAcctID, T.ExpAcctID, ISNULL(T.FALife, 0) AS FALife,
        T.UsedDate, T.StatusID, T.DepartmentID, T.UserID, T.Remarks, ISNULL(T.iRow, 0) AS iRow
    FROM FA_tblNewAssetDetailTmp T LEFT JOIN FA_tblAssetList A ON A.AssetID = T.AssetID
    WHERE T.SessionID = @SessionID AND T.Selected = 1 ORDER BY T.iRow
    DELETE FROM FA_tblNewAssetDetailTmp WHERE SessionID = @SessionID
END
GO
-- Takes a purchase or return's lines off its cards: a purchase's cards lose the lines' cost (cards whose line is gone,
-- @SessionID not staging it again, are deleted), a return's cards go back to the status of the line.
CREATE PROCEDURE FA_spNewAssetCard_Undo @MRowID nvarchar(50), @SessionID nvarchar(50) = ''
AS
BEGIN
    IF EXISTS (SELECT 1 FROM FA_tblNewAsset WHERE MRowID = @MRowID AND IsPT = 1)
        UPDATE FA_tblCardList SET StatusID = D.StatusID FROM FA_tblNewAssetDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    ELSE
    BEGIN
        DELETE FROM FA_tblCardList WHERE CardID IN (SELECT CardID FROM FA_tblNewAssetDetail WHERE MRowID = @MRowID)
            AND CardID NOT IN (SELECT ISNULL(CardID, '') FROM FA_tblNewAssetDetailTmp WHERE SessionID = @SessionID AND Selected = 1)
        UPDATE FA_tblCardList SET FAAmt = FA_tblCardList.FAAmt - D.BaseAmtBefVAT
        FROM FA_tblNewAssetDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    END
END
GO
CREATE PROCEDURE FA_spNewAsset_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @DebtDate datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @BuymanID nvarchar(50), @PaymentID nvarchar(50), @ContractID nvarchar(50), @DebtAcctID nvarchar(50),
    @VATAcctID nvarchar(50), @TAXImpAcctID nvarchar(50), @VATImpAcctID nvarchar(50), @ExciseAcctID nvarchar(50), @JobID nvarchar(50),
    @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @InvForm nvarchar(50),
    @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvValue decimal(28, 4), @InvDate datetime, @InvName nvarchar(250),
    @InvAddress nvarchar(500), @TaxCode nvarchar(50), @InvBuyer nvarchar(250), @InvRemarks nvarchar(500), @InvMode nvarchar(50),
    @DevNationID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250), @DevReceiver nvarchar(250),
    @DevTruck nvarchar(50), @DevDriver nvarchar(50), @iData tinyint, @iApp tinyint, @IsPT bit, @IsNoneVAT bit, @IsImport bit,
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FA_tblNewAsset WHERE MRowID = @MRowID)
        INSERT INTO FA_tblNewAsset (MRowID, IsPT, CreatorID) VALUES (@MRowID, @IsPT, @CreatorID)
    EXEC FA_spNewAssetCard_Undo @MRowID, @SessionID
    UPDATE FA_tblNewAsset SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        DebtDate = @DebtDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ProfileID = @ProfileID, BranchID = @BranchID, ObjectID = @ObjectID, InvObjectID = @InvObjectID, BuymanID = @BuymanID,
        PaymentID = @PaymentID, ContractID = @ContractID, OrglID = @OrglID, OrglRate = @OrglRate, DebtAcctID = @DebtAcctID,
        VATAcctID = @VATAcctID, VATImpAcctID = @VATImpAcctID, TAXImpAcctID = @TAXImpAcctID, ExciseAcctID = @ExciseAcctID, JobID = @JobID,
        CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID,
        DevNationID = @DevNationID, DevAddress = @DevAddress, DevName = @DevName, DevReceiver = @DevReceiver, DevShipper = @DevShipper,
        DevTruck = @DevTruck, DevDriver = @DevDriver, InvForm = @InvForm, InvCode = @InvCode, InvSeri = @InvSeri, InvNo = @InvNo,
        InvValue = @InvValue, InvDate = @InvDate, InvName = @InvName, InvAddress = @InvAddress, TaxCode = @TaxCode, InvBuyer = @InvBuyer,
        InvRemarks = @InvRemarks, InvMode = @InvMode, AutomaticText = @AutomaticText, iData = @iData, iApp = @iApp, IsPT = @IsPT,
        IsNoneVAT = @IsNoneVAT, IsImport = @IsImport
    WHERE MRowID = @MRowID
    DELETE FROM FA_tblNewAssetDetail WHERE MRowID = @MRowID
    INSERT INTO FA_tblNewAssetDetail (RowID, MRowID, AssetID, CardID, CardNo, InvQty, InvUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent,
        OrglAmtDisc, BaseAmtDisc, ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID, OrglAmtBefVAT,
        BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, FAAcctID, DepAcctID, ExpAcctID, FALife, UsedDate, StatusID,
        DepartmentID, UserID, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, AssetID, ISNULL(CardID, RowID), CardNo, ISNULL(InvQty, 0), ISNULL(InvUnit, 0),
        ISNULL(OrglAmtBefDisc, 0), ISNULL(BaseAmtBefDisc, 0), ISNULL(DiscPercent, 0), ISNULL(OrglAmtDisc, 0), ISNULL(BaseAmtDisc, 0),
        ISNULL(ExcisePercent, 0), ISNULL(ExciseOrglAmt, 0), ISNULL(ExciseBaseAmt, 0), ISNULL(ImpTaxPercent, 0), ISNULL(ImpTaxOrglAmt, 0),
        ISNULL(ImpTaxBaseAmt, 0), VATID, ISNULL(OrglAmtBefVAT, 0), ISNULL(BaseAmtBefVAT, 0), ISNULL(OrglAmtVAT, 0), ISNULL(BaseAmtVAT, 0),
        ISNULL(OrglAmtBefVAT, 0) + ISNULL(OrglAmtVAT, 0), ISNULL(BaseAmtBefVAT, 0) + ISNULL(BaseAmtVAT, 0), FAAcctID, DepAcctID, ExpAcctID,
        ISNULL(FALife, 0), UsedDate, StatusID, DepartmentID, UserID, Remarks, ISNULL(iRow, 0)
    FROM FA_tblNewAssetDetailTmp WHERE SessionID = @SessionID AND Selected = 1 AND ISNULL(AssetID, '') <> ''
    DELETE FROM FA_tblNewAssetDetailTmp WHERE SessionID = @SessionID
    IF @IsPT = 1
        UPDATE FA_tblCardList SET StatusID = '09' WHERE CardID IN (SELECT CardID FROM FA_tblNewAssetDetail WHERE MRowID = @MRowID)
    ELSE
    BEGIN
        UPDATE FA_tblCardList SET FAAmt = FA_tblCardList.FAAmt + D.BaseAmtBefVAT, CardNo = D.CardNo, AssetID = D.AssetID, BranchID = @BranchID,
            DepartmentID = D.DepartmentID, UserID = D.UserID, StatusID = D.StatusID, FAAcctID = D.FAAcctID, DepAcctID = D.DepAcctID,
            ExpAcctID = D.ExpAcctID, FALife = D.FALife, UsedDate = D.UsedDate, Remarks = D.Remarks
        FROM FA_tblNewAssetDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
        INSERT INTO FA_tblCardList (CardID, CardNo, AssetID, AssetName, BranchID, DepartmentID, UserID, StatusID, FAAcctID, DepAcctID, ExpAcctID,
            FAAmt, FALife, UsedDate, Remarks, CreatorID)
        SELECT D.CardID, D.CardNo, D.AssetID, A.AssetName, @BranchID, D.DepartmentID, D.UserID, D.StatusID, D.FAAcctID, D.DepAcctID, D.ExpAcctID,
            D.BaseAmtBefVAT, D.FALife, D.UsedDate, D.Remarks, @CreatorID
        FROM FA_tblNewAssetDetail D LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID
        WHERE D.MRowID = @MRowID AND D.CardID NOT IN (SELECT CardID FROM FA_tblCardList)
    END
    EXEC FA_spNewAsset_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE FA_spNewAsset_Del @MRowID nvarchar(50)
AS
BEGIN
    EXEC FA_spNewAssetCard_Undo @MRowID
    DELETE FROM FA_tblNewAssetDetail WHERE MRowID = @MRowID
    DELETE FROM FA_tblNewAsset WHERE MRowID = @MRowID
    EXEC FA_spJournal_Write @MRowID, '', NULL, '', '', '', '', 1, ''
END
GO

-- Adjustments (FA): each line adds its amounts to a card's cost, depreciation and life (a negative amount takes them off),
-- posting the cost against OffFAAcctID and the depreciation against OffDepAcctID. The cards picked (FA_frmLiquidationFAB)
-- come as lines with nothing added yet.
CREATE TABLE FA_tblAdjustmentDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    FAAmt decimal(28, 4) NULL,
    DepAmt decimal(28, 4) NULL,
    FALife int NULL,
    DepLife int NULL,
    OffFAAcctID nvarchar(50) NULL,
    OffDepAcctID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE FA_spAdjustmentDetailTmp_Save @SRowID nvarchar(50), @CardID nvarchar(50), @FAAmt decimal(28, 4), @DepAmt decimal(28, 4),
    @FALife int, @DepLife int, @OffFAAcctID nvarchar(50), @OffDepAcctID nvarchar(50), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO FA_tblAdjustmentDetailTmp (SessionID, RowID, CardID, FAAmt, DepAmt, FALife, DepLife, OffFAAcctID, OffDepAcctID, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @CardID, @FAAmt, @DepAmt, @FALife, @DepLife, @OffFAAcctID, @OffDepAcctID, @Remarks, @iRow)
GO
CREATE PROCEDURE FA_spAdjustmentDetail_Get @SessionID nvarchar(50), @OffFAAcctID nvarchar(50), @OffDepAcctID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, C.CardID, CONVERT(decimal(28, 4), 0) AS FAAmt, CONVERT(decimal(28, 4), 0) AS DepAmt,
        0 AS FALife, 0 AS DepLife, @OffFAAcctID AS OffFAAcctID, @OffDepAcctID AS OffDepAcctID, C.AssetName AS Remarks, 0 AS iRow
    FROM FA_tblCardList C WHERE C.CardID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CardID')
    ORDER BY C.CardID
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CardID'
END
GO
CREATE PROCEDURE FA_spAdjustmentCard_Apply @MRowID nvarchar(50), @Sign int
AS
    UPDATE FA_tblCardList SET FAAmt = FA_tblCardList.FAAmt + @Sign * D.FAAmt, DepAmt = FA_tblCardList.DepAmt + @Sign * D.DepAmt,
        FALife = FA_tblCardList.FALife + @Sign * D.FALife, DepLife = FA_tblCardList.DepLife + @Sign * D.DepLife
    FROM FA_tblAdjustmentDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
GO
CREATE PROCEDURE FA_spAdjustment_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @iData tinyint, @iApp tinyint,
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FA_tblAdjustment WHERE MRowID = @MRowID)
        INSERT INTO FA_tblAdjustment (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE FA_tblAdjustment SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, ProfileID = @ProfileID,
        BranchID = @BranchID, AutomaticText = @AutomaticText, iData = @iData, iApp = @iApp
    WHERE MRowID = @MRowID
    EXEC FA_spAdjustmentCard_Apply @MRowID, -1
    DELETE FROM FA_tblAdjustmentDetail WHERE MRowID = @MRowID
    INSERT INTO FA_tblAdjustmentDetail (RowID, MRowID, CardID, FAAmt, DepAmt, FALife, DepLife, OffFAAcctID, OffDepAcctID, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, CardID, ISNULL(FAAmt, 0), ISNULL(DepAmt, 0), ISNULL(FALife, 0),
        ISNULL(DepLife, 0), OffFAAcctID, OffDepAcctID, Remarks, ISNULL(iRow, 0)
    FROM FA_tblAdjustmentDetailTmp WHERE SessionID = @SessionID AND ISNULL(CardID, '') <> ''
    DELETE FROM FA_tblAdjustmentDetailTmp WHERE SessionID = @SessionID
    EXEC FA_spAdjustmentCard_Apply @MRowID, 1
    EXEC FA_spAdjustment_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE FA_spAdjustment_Del @MRowID nvarchar(50)
AS
BEGIN
    EXEC FA_spAdjustmentCard_Apply @MRowID, -1
    DELETE FROM FA_tblAdjustmentDetail WHERE MRowID = @MRowID
    DELETE FROM FA_tblAdjustment WHERE MRowID = @MRowID
    EXEC FA_spJournal_Write @MRowID, '', NULL, '', '', '', '', 1, ''
END
GO

-- Transfers (FT): each line moves a card from DepartmentID1 and UserID1 to DepartmentID2 and UserID2; a line taken off
-- or a transfer deleted moves it back. The cards picked (FA_frmAssetTransferFM) are staged with their place as both ends.
CREATE TABLE FA_tblAssetTransferDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    CardID nvarchar(50) NULL,
    DepartmentID1 nvarchar(50) NULL,
    DepartmentID2 nvarchar(50) NULL,
    UserID1 nvarchar(50) NULL,
    UserID2 nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE FA_spAssetTransferDetailTmp_Save @CardID nvarchar(50), @DepartmentID1 nvarchar(50), @DepartmentID2 nvarchar(50),
    @UserID1 nvarchar(50), @UserID2 nvarchar(50), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO FA_tblAssetTransferDetailTmp (SessionID, CardID, DepartmentID1, DepartmentID2, UserID1, UserID2, Remarks, iRow)
    VALUES (@SessionID, @CardID, @DepartmentID1, @DepartmentID2, @UserID1, @UserID2, @Remarks, @iRow)
GO
CREATE PROCEDURE FA_spAssetTransferDetail_Get @SessionID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CardID, DepartmentID1, DepartmentID2, UserID1, UserID2, Remarks, ISNULL(iRow, 0) AS iRow
    FROM FA_tblAssetTransferDetailTmp WHERE SessionID = @SessionID ORDER BY CardID
    DELETE FROM FA_tblAssetTransferDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spAssetTransfer_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @iData tinyint, @iApp tinyint,
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FA_tblAssetTransfer WHERE MRowID = @MRowID)
        INSERT INTO FA_tblAssetTransfer (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE FA_tblAssetTransfer SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, ProfileID = @ProfileID,
        BranchID = @BranchID, AutomaticText = @AutomaticText, iData = @iData, iApp = @iApp
    WHERE MRowID = @MRowID
    UPDATE FA_tblCardList SET DepartmentID = D.DepartmentID1, UserID = D.UserID1
    FROM FA_tblAssetTransferDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    DELETE FROM FA_tblAssetTransferDetail WHERE MRowID = @MRowID
    INSERT INTO FA_tblAssetTransferDetail (RowID, MRowID, CardID, DepartmentID1, DepartmentID2, UserID1, UserID2, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, CardID, DepartmentID1, DepartmentID2, UserID1, UserID2, Remarks, ISNULL(iRow, 0)
    FROM FA_tblAssetTransferDetailTmp WHERE SessionID = @SessionID AND ISNULL(CardID, '') <> ''
    DELETE FROM FA_tblAssetTransferDetailTmp WHERE SessionID = @SessionID
    UPDATE FA_tblCardList SET DepartmentID = D.DepartmentID2, UserID = D.UserID2
    FROM FA_tblAssetTransferDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
END
GO
CREATE PROCEDURE FA_spAssetTransfer_Del @MRowID nvarchar(50)
AS
BEGIN
    UPDATE FA_tblCardList SET DepartmentID = D.DepartmentID1, UserID = D.UserID1
    FROM FA_tblAssetTransferDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    DELETE FROM FA_tblAssetTransferDetail WHERE MRowID = @MRowID
    DELETE FROM FA_tblAssetTransfer WHERE MRowID = @MRowID
END
GO

-- Liquidations (FQ): the cards sold or written off are marked '09' (StatusID of the line keeps the status they had); the
-- journal writes the card off (its depreciation against the depreciation account, what is left against the cost
-- account CostAcctID, both against the asset account) and records the sale (the debt against the sales account and VAT).
CREATE TABLE FA_tblLiquidationDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    InvQty decimal(28, 4) NULL,
    InvUnit decimal(28, 4) NULL,
    OrglAmtBefDisc decimal(28, 4) NULL,
    BaseAmtBefDisc decimal(28, 4) NULL,
    DiscPercent decimal(28, 4) NULL,
    OrglAmtDisc decimal(28, 4) NULL,
    BaseAmtDisc decimal(28, 4) NULL,
    VATID nvarchar(50) NULL,
    OrglAmtBefVAT decimal(28, 4) NULL,
    BaseAmtBefVAT decimal(28, 4) NULL,
    OrglAmtVAT decimal(28, 4) NULL,
    BaseAmtVAT decimal(28, 4) NULL,
    FAAmt decimal(28, 4) NULL,
    DepAmt decimal(28, 4) NULL,
    FALife int NULL,
    DepLife int NULL,
    CostAcctID nvarchar(50) NULL,
    SaleAcctID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE FA_spLiquidationDetailTmp_Save @SRowID nvarchar(50), @CardID nvarchar(50), @InvQty decimal(28, 4), @InvUnit decimal(28, 4),
    @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4), @DiscPercent decimal(28, 4), @OrglAmtDisc decimal(28, 4),
    @BaseAmtDisc decimal(28, 4), @VATID nvarchar(50), @OrglAmtBefVAT decimal(28, 4), @BaseAmtBefVAT decimal(28, 4), @OrglAmtVAT decimal(28, 4),
    @BaseAmtVAT decimal(28, 4), @FAAmt decimal(28, 4), @DepAmt decimal(28, 4), @FALife int, @DepLife int, @CostAcctID nvarchar(50),
    @SaleAcctID nvarchar(50), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO FA_tblLiquidationDetailTmp (SessionID, RowID, CardID, InvQty, InvUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc,
        BaseAmtDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, FAAmt, DepAmt, FALife, DepLife, CostAcctID, SaleAcctID, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @CardID, @InvQty, @InvUnit, @OrglAmtBefDisc, @BaseAmtBefDisc, @DiscPercent, @OrglAmtDisc, @BaseAmtDisc, @VATID,
        @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT, @FAAmt, @DepAmt, @FALife, @DepLife, @CostAcctID, @SaleAcctID, @Remarks, @iRow)
GO
-- The cards picked (FA_frmLiquidationFAB), as lines with the card's values, the profile's accounts and nothing sold yet.
CREATE PROCEDURE FA_spLiquidationDetail_Selected @SessionID nvarchar(50), @SaleAcctID nvarchar(50), @CostAcctID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, C.CardID, C.AssetID, C.AssetName, CONVERT(decimal(28, 4), 1) AS InvQty,
        CONVERT(decimal(28, 4), 0) AS InvUnit, CONVERT(decimal(28, 4), 0) AS OrglAmtBefDisc, CONVERT(decimal(28, 4), 0) AS BaseAmtBefDisc,
        CONVERT(decimal(28, 4), 0) AS DiscPercent, CONVERT(decimal(28, 4), 0) AS OrglAmtDisc, CONVERT(decimal(28, 4), 0) AS BaseAmtDisc,
        A.VATID, CONVERT(decimal(28, 4), 0) AS OrglAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS OrglAmtVAT,
        CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, CONVERT(decimal(28, 4), 0) AS OrglAmtAftVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtAftVAT,
        C.FAAmt, C.DepAmt, C.FALife, C.DepLife, @CostAcctID AS CostAcctID, @SaleAcctID AS SaleAcctID, C.Remarks, 0 AS iRow
    FROM FA_tblCardList C LEFT JOIN FA_tblAssetList A ON A.AssetID = C.AssetID
    WHERE C.CardID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CardID')
    ORDER BY C.CardID
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CardID'
END
GO
CREATE PROCEDURE FA_spLiquidation_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @DebtDate datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @SalesmanID nvarchar(50), @PaymentID nvarchar(50), @DebtAcctID nvarchar(50), @VATAcctID nvarchar(50),
    @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @InvForm nvarchar(50), @InvCode nvarchar(50),
    @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvValue decimal(28, 4), @InvDate datetime, @InvName nvarchar(250), @InvAddress nvarchar(500),
    @TaxCode nvarchar(50), @InvBuyer nvarchar(250), @InvRemarks nvarchar(500), @InvMode nvarchar(50), @IsST bit, @IsNoneVAT bit,
    @iData tinyint, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint,
    @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FA_tblLiquidation WHERE MRowID = @MRowID)
        INSERT INTO FA_tblLiquidation (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE FA_tblLiquidation SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        DebtDate = @DebtDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ProfileID = @ProfileID, BranchID = @BranchID, ObjectID = @ObjectID, InvObjectID = @InvObjectID, SalesmanID = @SalesmanID,
        PaymentID = @PaymentID, OrglID = @OrglID, OrglRate = @OrglRate, DebtAcctID = @DebtAcctID, VATAcctID = @VATAcctID, JobID = @JobID,
        CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID,
        InvForm = @InvForm, InvCode = @InvCode, InvSeri = @InvSeri, InvNo = @InvNo, InvValue = @InvValue, InvDate = @InvDate, InvName = @InvName,
        InvAddress = @InvAddress, TaxCode = @TaxCode, InvBuyer = @InvBuyer, InvRemarks = @InvRemarks, InvMode = @InvMode,
        AutomaticText = @AutomaticText, iData = @iData, iApp = @iApp, iStatus = @iStatus, IsNoneVAT = @IsNoneVAT
    WHERE MRowID = @MRowID
    UPDATE FA_tblCardList SET StatusID = D.StatusID FROM FA_tblLiquidationDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    DELETE FROM FA_tblLiquidationDetail WHERE MRowID = @MRowID
    INSERT INTO FA_tblLiquidationDetail (RowID, MRowID, CardID, AssetID, InvQty, InvUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent,
        OrglAmtDisc, BaseAmtDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, FAAmt, DepAmt,
        FALife, DepLife, CostAcctID, SaleAcctID, StatusID, Remarks, iRow)
    SELECT ISNULL(T.RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, T.CardID, C.AssetID, ISNULL(T.InvQty, 0), ISNULL(T.InvUnit, 0),
        ISNULL(T.OrglAmtBefDisc, 0), ISNULL(T.BaseAmtBefDisc, 0), ISNULL(T.DiscPercent, 0), ISNULL(T.OrglAmtDisc, 0), ISNULL(T.BaseAmtDisc, 0),
        T.VATID, ISNULL(T.OrglAmtBefVAT, 0), ISNULL(T.BaseAmtBefVAT, 0), ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtVAT, 0),
        ISNULL(T.OrglAmtBefVAT, 0) + ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtBefVAT, 0) + ISNULL(T.BaseAmtVAT, 0), ISNULL(T.FAAmt, 0),
        ISNULL(T.DepAmt, 0), ISNULL(T.FALife, 0), ISNULL(T.DepLife, 0), T.CostAcctID, T.SaleAcctID, C.StatusID, T.Remarks, ISNULL(T.iRow, 0)
    FROM FA_tblLiquidationDetailTmp T INNER JOIN FA_tblCardList C ON C.CardID = T.CardID WHERE T.SessionID = @SessionID
    DELETE FROM FA_tblLiquidationDetailTmp WHERE SessionID = @SessionID
    UPDATE FA_tblCardList SET StatusID = '09' WHERE CardID IN (SELECT CardID FROM FA_tblLiquidationDetail WHERE MRowID = @MRowID)
    EXEC FA_spLiquidation_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE FA_spLiquidation_Del @MRowID nvarchar(50)
AS
BEGIN
    UPDATE FA_tblCardList SET StatusID = D.StatusID FROM FA_tblLiquidationDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    DELETE FROM FA_tblLiquidationDetail WHERE MRowID = @MRowID
    DELETE FROM FA_tblLiquidation WHERE MRowID = @MRowID
    EXEC FA_spJournal_Write @MRowID, '', NULL, '', '', '', '', 1, ''
END
GO

-- Opening balances (FB): each line opens a card with its cost, depreciation so far and periods depreciated (a change
-- takes the old figures off the card and puts the new ones on); the journal opens the cost against OffAcctID and the
-- depreciation against the depreciation account.
CREATE TABLE FA_tblFAMasterDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    AssetID nvarchar(50) NULL,
    CardID nvarchar(50) NULL,
    CardNo nvarchar(50) NULL,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    StatusID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    FAAmt decimal(28, 4) NULL,
    DepAmt decimal(28, 4) NULL,
    FALife int NULL,
    DepLife int NULL,
    UsedDate datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE FA_spFAMasterDetailTmp_Save @SRowID nvarchar(50), @AssetID nvarchar(50), @CardID nvarchar(50), @CardNo nvarchar(50),
    @FAAcctID nvarchar(50), @DepAcctID nvarchar(50), @ExpAcctID nvarchar(50), @StatusID nvarchar(50), @DepartmentID nvarchar(50),
    @UserID nvarchar(50), @FAAmt decimal(28, 4), @DepAmt decimal(28, 4), @FALife int, @DepLife int, @UsedDate datetime, @Remarks nvarchar(500),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO FA_tblFAMasterDetailTmp (SessionID, RowID, AssetID, CardID, CardNo, FAAcctID, DepAcctID, ExpAcctID, StatusID, DepartmentID,
        UserID, FAAmt, DepAmt, FALife, DepLife, UsedDate, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @AssetID, @CardID, @CardNo, @FAAcctID, @DepAcctID, @ExpAcctID, @StatusID, @DepartmentID, @UserID, @FAAmt,
        @DepAmt, @FALife, @DepLife, @UsedDate, @Remarks, @iRow)
GO
CREATE PROCEDURE FA_spFAMasterCard_Undo @MRowID nvarchar(50), @SessionID nvarchar(50) = ''
AS
BEGIN
    DELETE FROM FA_tblCardList WHERE CardID IN (SELECT CardID FROM FA_tblFAMasterDetail WHERE MRowID = @MRowID)
        AND CardID NOT IN (SELECT ISNULL(CardID, '') FROM FA_tblFAMasterDetailTmp WHERE SessionID = @SessionID)
    UPDATE FA_tblCardList SET FAAmt = FA_tblCardList.FAAmt - D.FAAmt, DepAmt = FA_tblCardList.DepAmt - D.DepAmt,
        DepLife = FA_tblCardList.DepLife - D.DepLife
    FROM FA_tblFAMasterDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
END
GO
CREATE PROCEDURE FA_spFAMaster_Save @MRowID nvarchar(50), @PeriodID nvarchar(7), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @BranchID nvarchar(50), @OffAcctID nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50),
    @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @TransID nvarchar(50), @iData tinyint,
    @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM FA_tblFAMaster WHERE MRowID = @MRowID)
        INSERT INTO FA_tblFAMaster (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    EXEC FA_spFAMasterCard_Undo @MRowID, @SessionID
    UPDATE FA_tblFAMaster SET StampID = CONVERT(nvarchar(50), NEWID()), PeriodID = @PeriodID, DocumentDate = @DocumentDate, TransID = @TransID,
        MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID, OffAcctID = @OffAcctID, JobID = @JobID, CostID = @CostID,
        ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, iData = @iData
    WHERE MRowID = @MRowID
    DELETE FROM FA_tblFAMasterDetail WHERE MRowID = @MRowID
    INSERT INTO FA_tblFAMasterDetail (RowID, MRowID, AssetID, CardID, CardNo, FAAmt, DepAmt, FALife, DepLife, FAAcctID, DepAcctID, ExpAcctID,
        UsedDate, StatusID, DepartmentID, UserID, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, AssetID, ISNULL(CardID, RowID), CardNo, ISNULL(FAAmt, 0), ISNULL(DepAmt, 0),
        ISNULL(FALife, 0), ISNULL(DepLife, 0), FAAcctID, DepAcctID, ExpAcctID, UsedDate, StatusID, DepartmentID, UserID, Remarks, ISNULL(iRow, 0)
    FROM FA_tblFAMasterDetailTmp WHERE SessionID = @SessionID AND ISNULL(AssetID, '') <> ''
    DELETE FROM FA_tblFAMasterDetailTmp WHERE SessionID = @SessionID
    UPDATE FA_tblCardList SET FAAmt = FA_tblCardList.FAAmt + D.FAAmt, DepAmt = FA_tblCardList.DepAmt + D.DepAmt,
        DepLife = FA_tblCardList.DepLife + D.DepLife, CardNo = D.CardNo, AssetID = D.AssetID, BranchID = @BranchID, DepartmentID = D.DepartmentID,
        UserID = D.UserID, StatusID = D.StatusID, FAAcctID = D.FAAcctID, DepAcctID = D.DepAcctID, ExpAcctID = D.ExpAcctID, FALife = D.FALife,
        UsedDate = D.UsedDate, Remarks = D.Remarks
    FROM FA_tblFAMasterDetail D WHERE D.MRowID = @MRowID AND D.CardID = FA_tblCardList.CardID
    INSERT INTO FA_tblCardList (CardID, CardNo, AssetID, AssetName, BranchID, DepartmentID, UserID, StatusID, FAAcctID, DepAcctID, ExpAcctID,
        FAAmt, DepAmt, FALife, DepLife, UsedDate, Remarks, CreatorID)
    SELECT D.CardID, D.CardNo, D.AssetID, A.AssetName, @BranchID, D.DepartmentID, D.UserID, D.StatusID, D.FAAcctID, D.DepAcctID, D.ExpAcctID,
        D.FAAmt, D.DepAmt, D.FALife, D.DepLife, D.UsedDate, D.Remarks, @CreatorID
    FROM FA_tblFAMasterDetail D LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID
    WHERE D.MRowID = @MRowID AND D.CardID NOT IN (SELECT CardID FROM FA_tblCardList)
    INSERT INTO FA_tblJournalTmp (MRowID, AccountID, OffsetID, Amt, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, iRow)
    SELECT @MRowID, CASE K.k WHEN 1 THEN D.FAAcctID ELSE @OffAcctID END, CASE K.k WHEN 1 THEN @OffAcctID ELSE D.DepAcctID END,
        CASE K.k WHEN 1 THEN D.FAAmt ELSE D.DepAmt END, @JobID, @CostID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID, D.Remarks,
        D.iRow * 2 + K.k
    FROM FA_tblFAMasterDetail D CROSS JOIN (SELECT 1 AS k UNION ALL SELECT 2) K WHERE D.MRowID = @MRowID
    EXEC FA_spJournal_Write @MRowID, @PeriodID, @DocumentDate, @TransID, @BranchID, NULL, @MemoVN, @iData, @CreatorID
END
GO
CREATE PROCEDURE FA_spFAMaster_Del @MRowID nvarchar(50)
AS
BEGIN
    EXEC FA_spFAMasterCard_Undo @MRowID
    DELETE FROM FA_tblFAMasterDetail WHERE MRowID = @MRowID
    DELETE FROM FA_tblFAMaster WHERE MRowID = @MRowID
    EXEC FA_spJournal_Write @MRowID, '', NULL, '', '', '', '', 1, ''
END
GO

-- Depreciation (FZA): for each period of @PeriodID1..@PeriodID2 in turn, the cards still held ('09' and over are not)
-- or liquidated (FQ) in that period or later, in use by the period's end and not yet written down take their
-- straight-line share of what is left, (FAAmt - DepAmt) / (FALife - DepLife), rounded, the last period taking the rest;
-- a period calculated again first takes its own rows back off the cards. Each row keeps the card's figures at the time;
-- the journal, one entry a period and branch, puts the expense account against the depreciation account.
CREATE TABLE FA_tblDepreciation (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    CardID nvarchar(50) NOT NULL,
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    FAAcctID nvarchar(50) NULL,
    DepAcctID nvarchar(50) NULL,
    ExpAcctID nvarchar(50) NULL,
    FAAmt decimal(28, 4) NOT NULL DEFAULT 0,
    DepAmt1 decimal(28, 4) NOT NULL DEFAULT 0,
    DepAmt decimal(28, 4) NOT NULL DEFAULT 0,
    FALife int NOT NULL DEFAULT 0,
    DepLife int NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE FA_spDepreciation_Calc @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7), @Date2 datetime, @BranchID nvarchar(50), @MRowID nvarchar(50), @Next nvarchar(50), @P nvarchar(7)
    SELECT TOP 1 @PeriodID = PeriodID, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID >= @PeriodID1 AND PeriodID <= @PeriodID2 ORDER BY PeriodID
    WHILE @PeriodID IS NOT NULL
    BEGIN
        UPDATE FA_tblCardList SET DepAmt = FA_tblCardList.DepAmt - D.DepAmt, DepLife = FA_tblCardList.DepLife - 1
        FROM FA_tblDepreciation D WHERE D.PeriodID = @PeriodID AND D.CardID = FA_tblCardList.CardID
        DELETE FROM FA_tblDepreciation WHERE PeriodID = @PeriodID
        INSERT INTO FA_tblDepreciation (RowID, CardID, PeriodID, BranchID, DepartmentID, FAAcctID, DepAcctID, ExpAcctID, FAAmt, DepAmt1, DepAmt,
            FALife, DepLife, CreatorID)
        SELECT CONVERT(nvarchar(50), NEWID()), CardID, @PeriodID, BranchID, DepartmentID, FAAcctID, DepAcctID, ExpAcctID, FAAmt, DepAmt,
            CASE WHEN FALife - DepLife = 1 THEN FAAmt - DepAmt ELSE ROUND((FAAmt - DepAmt) / (FALife - DepLife), 0) END, FALife, DepLife + 1, @CreatorID
        FROM FA_tblCardList
        WHERE (StatusID < '09' OR CardID IN (SELECT D.CardID FROM FA_tblLiquidationDetail D INNER JOIN FA_tblLiquidation L ON L.MRowID = D.MRowID
            WHERE L.PeriodID >= @PeriodID)) AND ISNULL(UsedDate, '1900-01-01') <= @Date2 AND FALife > DepLife AND FAAmt > DepAmt
        UPDATE FA_tblCardList SET DepAmt = FA_tblCardList.DepAmt + D.DepAmt, DepLife = FA_tblCardList.DepLife + 1
        FROM FA_tblDepreciation D WHERE D.PeriodID = @PeriodID AND D.CardID = FA_tblCardList.CardID
        DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM GJ_tblJournalEntry WHERE TransID = 'FZA' AND PeriodID = @PeriodID)
        DELETE FROM GJ_tblJournalEntry WHERE TransID = 'FZA' AND PeriodID = @PeriodID
        SET @BranchID = NULL
        SELECT TOP 1 @BranchID = BranchID FROM FA_tblDepreciation WHERE PeriodID = @PeriodID ORDER BY BranchID
        WHILE @BranchID IS NOT NULL
        BEGIN
            SET @MRowID = 'FZA-' + @PeriodID + '-' + @BranchID
            INSERT INTO FA_tblJournalTmp (MRowID, AccountID, OffsetID, Amt, Remarks, iRow)
            SELECT @MRowID, ExpAcctID, DepAcctID, SUM(DepAmt), NULL, ROW_NUMBER() OVER (ORDER BY ExpAcctID, DepAcctID)
            FROM FA_tblDepreciation WHERE PeriodID = @PeriodID AND BranchID = @BranchID GROUP BY ExpAcctID, DepAcctID
            EXEC FA_spJournal_Write @MRowID, @PeriodID, @Date2, 'FZA', @BranchID, NULL, N'Khấu hao TSCĐ', 1, @CreatorID
            SET @Next = NULL
            SELECT TOP 1 @Next = BranchID FROM FA_tblDepreciation WHERE PeriodID = @PeriodID AND BranchID > @BranchID ORDER BY BranchID
            SET @BranchID = @Next
        END
        SET @P = NULL
        SELECT TOP 1 @P = PeriodID, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID > @PeriodID AND PeriodID <= @PeriodID2 ORDER BY PeriodID
        SET @PeriodID = @P
    END
END
GO

-- Prepaid costs (FC): the journal lines debiting a prepaid account (142, 242) not listed yet are offered (alias F); a line
-- picked becomes a cost to allocate over AlloLife periods to ExpAcctID (FA_frmPrecostGet). Deleting one also deletes its
-- allocations and their entries.
CREATE PROCEDURE FA_spPrecostGet_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT * FROM (SELECT CONVERT(BIT, 0) AS Selected, D.RowID, G.DocumentID, G.DocumentDate, G.BranchID, G.PeriodID, D.AccountID, '
        + 'ISNULL(D.ObjectID, G.ObjectID) AS ObjectID, ISNULL(D.Remarks, G.MemoVN) AS MemoVN, D.Debit AS PreAmt, 0 AS AlloLife, '
        + 'CONVERT(nvarchar(50), NULL) AS ExpAcctID, D.JobID, D.CostID FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID '
        + 'WHERE (D.AccountID LIKE ''142%'' OR D.AccountID LIKE ''242%'') AND D.Debit > 0 '
        + 'AND D.RowID NOT IN (SELECT PreRowID FROM FA_tblPrecostList)) F' + dbo.AP_fWhere(@Where, '',
        'F.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY F.DocumentDate, F.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE FA_spPrecostList_Save @RowID nvarchar(50), @AlloLife int, @ExpAcctID nvarchar(50) = NULL, @CreatorID nvarchar(50)
AS
    INSERT INTO FA_tblPrecostList (PreRowID, DocumentID, DocumentDate, BranchID, PeriodID, AccountID, ObjectID, MemoVN, PreAmt, AlloLife,
        ExpAcctID, JobID, CostID, CreatorID)
    SELECT D.RowID, G.DocumentID, G.DocumentDate, G.BranchID, G.PeriodID, D.AccountID, ISNULL(D.ObjectID, G.ObjectID), ISNULL(D.Remarks, G.MemoVN),
        D.Debit, @AlloLife, @ExpAcctID, D.JobID, D.CostID, @CreatorID
    FROM GJ_tblJournalEntryDetail D INNER JOIN GJ_tblJournalEntry G ON G.MRowID = D.MRowID WHERE D.RowID = @RowID
GO
CREATE PROCEDURE FA_spPrecostList_Del @PreRowID nvarchar(50)
AS
BEGIN
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT RowID FROM FA_tblPrecostAllo WHERE PreRowID = @PreRowID)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT RowID FROM FA_tblPrecostAllo WHERE PreRowID = @PreRowID)
    DELETE FROM FA_tblPrecostAllo WHERE PreRowID = @PreRowID
    DELETE FROM FA_tblPrecostList WHERE PreRowID = @PreRowID
END
GO
-- Allocation (FZC): for each period of @PeriodID1..@PeriodID2 in turn, each open cost dated by the period's end takes
-- its share of what is left, (PreAmt - AlloAmt) / (AlloLife - periods allocated), rounded, the last period taking the
-- rest; a period allocated again first takes its own rows back. Each allocation is an entry: the expense account
-- against the prepaid account. A cost allocated in full is closed.
CREATE PROCEDURE FA_spPrecostAllo_Calc @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7), @Date2 datetime, @RowID nvarchar(50), @P nvarchar(7), @Next nvarchar(50), @DocumentID nvarchar(50),
        @BranchID nvarchar(50), @MemoVN nvarchar(500)
    SELECT TOP 1 @PeriodID = PeriodID, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID >= @PeriodID1 AND PeriodID <= @PeriodID2 ORDER BY PeriodID
    WHILE @PeriodID IS NOT NULL
    BEGIN
        UPDATE FA_tblPrecostList SET AlloAmt = FA_tblPrecostList.AlloAmt - A.AlloAmt
        FROM FA_tblPrecostAllo A WHERE A.PeriodID = @PeriodID AND A.PreRowID = FA_tblPrecostList.PreRowID
        DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT RowID FROM FA_tblPrecostAllo WHERE PeriodID = @PeriodID)
        DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT RowID FROM FA_tblPrecostAllo WHERE PeriodID = @PeriodID)
        DELETE FROM FA_tblPrecostAllo WHERE PeriodID = @PeriodID
        INSERT INTO FA_tblPrecostAllo (RowID, PreRowID, PeriodID, BranchID, DocumentID, MemoVN, AlloAmt, ExpAcctID, AccountID, CreatorID)
        SELECT CONVERT(nvarchar(50), NEWID()), L.PreRowID, @PeriodID, L.BranchID, L.DocumentID, L.MemoVN,
            CASE WHEN L.AlloLife - N.n <= 1 THEN L.PreAmt - L.AlloAmt ELSE ROUND((L.PreAmt - L.AlloAmt) / (L.AlloLife - N.n), 0) END,
            L.ExpAcctID, L.AccountID, @CreatorID
        FROM FA_tblPrecostList L INNER JOIN (SELECT P.PreRowID, (SELECT COUNT(*) FROM FA_tblPrecostAllo A WHERE A.PreRowID = P.PreRowID) AS n
            FROM FA_tblPrecostList P) N ON N.PreRowID = L.PreRowID
        WHERE L.DocumentDate <= @Date2 AND L.PreAmt > L.AlloAmt AND L.AlloLife > N.n
        UPDATE FA_tblPrecostList SET AlloAmt = FA_tblPrecostList.AlloAmt + A.AlloAmt
        FROM FA_tblPrecostAllo A WHERE A.PeriodID = @PeriodID AND A.PreRowID = FA_tblPrecostList.PreRowID
        UPDATE FA_tblPrecostList SET IsClosed = CASE WHEN AlloAmt >= PreAmt THEN 1 ELSE 0 END
        SET @RowID = NULL
        SELECT TOP 1 @RowID = RowID FROM FA_tblPrecostAllo WHERE PeriodID = @PeriodID ORDER BY RowID
        WHILE @RowID IS NOT NULL
        BEGIN
            INSERT INTO FA_tblJournalTmp (MRowID, AccountID, OffsetID, Amt, Remarks, iRow)
            SELECT RowID, ExpAcctID, AccountID, AlloAmt, MemoVN, 1 FROM FA_tblPrecostAllo WHERE RowID = @RowID
            SELECT @DocumentID = DocumentID, @BranchID = BranchID, @MemoVN = MemoVN FROM FA_tblPrecostAllo WHERE RowID = @RowID
            EXEC FA_spJournal_Write @RowID, @DocumentID, @Date2, 'FZC', @BranchID, NULL, @MemoVN, 1, @CreatorID
            SET @Next = NULL
            SELECT TOP 1 @Next = RowID FROM FA_tblPrecostAllo WHERE PeriodID = @PeriodID AND RowID > @RowID ORDER BY RowID
            SET @RowID = @Next
        END
        SET @P = NULL
        SELECT TOP 1 @P = PeriodID, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID > @PeriodID AND PeriodID <= @PeriodID2 ORDER BY PeriodID
        SET @PeriodID = @P
    END
END
GO

------------------------------------------------------------------------------------------------------------------------
-- Reports. Each fills #rpt from the cards and documents of the session's branches (AP_tblSessionList 'BranchID'; the
-- screens with an account pick also narrow the cards to their asset accounts, 'AccountID'), the asset pattern @AssetID
-- and the book @iData (1 all documents; 2 the financial book, documents of iData 1 or 2; 0 the management book,
-- iData 0 or 2), and hands it to FA_spReportOut, which keeps it as [z<OutputName>_FA_tmp...] for the screen to read.
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE FA_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM #rpt')
END
GO
-- The cards of the session's branches and (when the screen picked them) asset accounts matching @AssetID.
CREATE FUNCTION FA_ftCardList (@SessionID nvarchar(50), @AssetID nvarchar(50))
RETURNS TABLE
AS
RETURN (SELECT C.* FROM FA_tblCardList C
    WHERE C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
            OR C.FAAcctID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID'))
        AND ISNULL(C.AssetID, '') LIKE ISNULL(@AssetID, '%'))
GO
-- Depreciation of @PeriodID1..@PeriodID2, a row a card: its cost, depreciation before the periods (DepAmt1), in them
-- (DepAmt) and after (DepAmt2), and what is left.
CREATE PROCEDURE FA_rptDepreciation @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @AssetID nvarchar(50) = '%',
    @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT C.CardID, C.CardNo, C.AssetID, C.AssetName, C.BranchID, C.DepartmentID, C.FAAcctID, C.DepAcctID, C.ExpAcctID, C.UsedDate,
        MAX(D.FAAmt) AS FAAmt, MAX(D.FALife) AS FALife, MAX(D.DepLife) AS DepLife, MIN(D.DepAmt1) AS DepAmt1, SUM(D.DepAmt) AS DepAmt,
        MIN(D.DepAmt1) + SUM(D.DepAmt) AS DepAmt2, MAX(D.FAAmt) - MIN(D.DepAmt1) - SUM(D.DepAmt) AS RemainAmt
    INTO #rpt
    FROM FA_tblDepreciation D INNER JOIN dbo.FA_ftCardList(@SessionID, @AssetID) C ON C.CardID = D.CardID
    WHERE D.PeriodID BETWEEN @PeriodID1 AND @PeriodID2
    GROUP BY C.CardID, C.CardNo, C.AssetID, C.AssetName, C.BranchID, C.DepartmentID, C.FAAcctID, C.DepAcctID, C.ExpAcctID, C.UsedDate
    ORDER BY C.FAAcctID, C.CardNo
    EXEC FA_spReportOut @OutputName, '_FA_tmpDepreciation'
END
GO
-- The cards held and written down in full.
CREATE PROCEDURE FA_rptDepreciationLess @SessionID nvarchar(50), @AssetID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT C.CardID, C.CardNo, C.AssetID, C.AssetName, C.BranchID, C.DepartmentID, C.UserID, C.StatusID, S.StatusName, C.FAAcctID, C.UsedDate,
        C.FAAmt, C.DepAmt, C.FAAmt - C.DepAmt AS RemainAmt, C.FALife, C.DepLife
    INTO #rpt
    FROM dbo.FA_ftCardList(@SessionID, @AssetID) C LEFT JOIN FA_tblStatusList S ON S.StatusID = C.StatusID
    WHERE C.StatusID < '09' AND (C.DepLife >= C.FALife OR C.DepAmt >= C.FAAmt)
    ORDER BY C.FAAcctID, C.CardNo
    EXEC FA_spReportOut @OutputName, '_FA_tmpDepreciationLess'
END
GO
-- Every card with its status, place and figures now.
CREATE PROCEDURE FA_rptStatus @SessionID nvarchar(50), @AssetID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT C.StatusID, S.StatusName, C.CardID, C.CardNo, C.AssetID, C.AssetName, C.BranchID, C.DepartmentID, C.UserID, C.FAAcctID, C.UsedDate,
        C.FAAmt, C.DepAmt, C.FAAmt - C.DepAmt AS RemainAmt, C.FALife, C.DepLife, C.FALife - C.DepLife AS RemainLife
    INTO #rpt
    FROM dbo.FA_ftCardList(@SessionID, @AssetID) C LEFT JOIN FA_tblStatusList S ON S.StatusID = C.StatusID
    ORDER BY C.StatusID, C.CardNo
    EXEC FA_spReportOut @OutputName, '_FA_tmpStatus'
END
GO
-- The purchase lines dated @Date1..@Date2.
CREATE PROCEDURE FA_rptNewAsset @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @AssetID nvarchar(50) = '%', @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, O.ObjectName, G.InvSeri, G.InvNo, G.MemoVN, D.CardID, D.CardNo,
        D.AssetID, A.AssetName, D.FAAcctID, D.DepartmentID, D.UsedDate, D.FALife, D.InvQty, D.BaseAmtBefDisc, D.BaseAmtDisc, D.ExciseBaseAmt,
        D.ImpTaxBaseAmt, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM FA_tblNewAssetDetail D INNER JOIN FA_tblNewAsset G ON G.MRowID = D.MRowID LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE G.IsPT = 0 AND G.DocumentDate BETWEEN @Date1 AND @Date2 AND ISNULL(D.AssetID, '') LIKE ISNULL(@AssetID, '%')
        AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
            OR D.FAAcctID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID'))
        AND (@iData = 1 OR G.iData = 2 OR G.iData = @iData / 2)
    ORDER BY G.DocumentDate, G.DocumentID, D.iRow
    EXEC FA_spReportOut @OutputName, '_FA_tmpNewAsset'
END
GO
-- The liquidated cards dated @Date1..@Date2: their cost and depreciation written off, what was left, and the sale.
CREATE PROCEDURE FA_rptLiquidation @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @AssetID nvarchar(50) = '%', @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, O.ObjectName, G.MemoVN, D.CardID, C.CardNo, C.AssetID, C.AssetName,
        C.FAAcctID, D.FAAmt, D.DepAmt, D.FAAmt - D.DepAmt AS RemainAmt, D.FALife, D.DepLife, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT,
        D.BaseAmtBefVAT - (D.FAAmt - D.DepAmt) AS ProfitAmt, D.Remarks
    INTO #rpt
    FROM FA_tblLiquidationDetail D INNER JOIN FA_tblLiquidation G ON G.MRowID = D.MRowID
        INNER JOIN dbo.FA_ftCardList(@SessionID, @AssetID) C ON C.CardID = D.CardID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (@iData = 1 OR G.iData = 2 OR G.iData = @iData / 2)
    ORDER BY G.DocumentDate, G.DocumentID, D.iRow
    EXEC FA_spReportOut @OutputName, '_FA_tmpLiquidation'
END
GO
-- Where the cards were from @Date1 to @Date2: bought (FN), opened (FB), moved (FT), returned (FU) and liquidated (FQ).
CREATE PROCEDURE FA_rptHistory @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @AssetID nvarchar(50) = '%', @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT C.CardID, C.CardNo, C.AssetID, C.AssetName, H.DocumentDate, H.DocumentID, H.TransID, H.DepartmentID1, H.UserID1, H.DepartmentID2,
        H.UserID2, H.StatusID, H.MemoVN
    INTO #rpt
    FROM (SELECT D.CardID, G.DocumentDate, G.DocumentID, G.TransID, NULL AS DepartmentID1, NULL AS UserID1, D.DepartmentID AS DepartmentID2,
            D.UserID AS UserID2, D.StatusID, G.MemoVN, G.iData
        FROM FA_tblNewAssetDetail D INNER JOIN FA_tblNewAsset G ON G.MRowID = D.MRowID WHERE G.IsPT = 0
        UNION ALL SELECT D.CardID, G.DocumentDate, G.PeriodID, G.TransID, NULL, NULL, D.DepartmentID, D.UserID, D.StatusID, G.MemoVN, G.iData
        FROM FA_tblFAMasterDetail D INNER JOIN FA_tblFAMaster G ON G.MRowID = D.MRowID
        UNION ALL SELECT D.CardID, G.DocumentDate, G.DocumentID, G.TransID, D.DepartmentID1, D.UserID1, D.DepartmentID2, D.UserID2, NULL, G.MemoVN,
            G.iData
        FROM FA_tblAssetTransferDetail D INNER JOIN FA_tblAssetTransfer G ON G.MRowID = D.MRowID
        UNION ALL SELECT D.CardID, G.DocumentDate, G.DocumentID, G.TransID, D.DepartmentID, D.UserID, NULL, NULL, '09', G.MemoVN, G.iData
        FROM FA_tblNewAssetDetail D INNER JOIN FA_tblNewAsset G ON G.MRowID = D.MRowID WHERE G.IsPT = 1
        UNION ALL SELECT D.CardID, G.DocumentDate, G.DocumentID, G.TransID, NULL, NULL, NULL, NULL, '09', G.MemoVN, G.iData
        FROM FA_tblLiquidationDetail D INNER JOIN FA_tblLiquidation G ON G.MRowID = D.MRowID) H
        INNER JOIN dbo.FA_ftCardList(@SessionID, @AssetID) C ON C.CardID = H.CardID
    WHERE H.DocumentDate BETWEEN @Date1 AND @Date2 AND (@iData = 1 OR H.iData = 2 OR H.iData = @iData / 2)
    ORDER BY C.CardNo, H.DocumentDate
    EXEC FA_spReportOut @OutputName, '_FA_tmpHistory'
END
GO
-- The asset card: each card's figures and, period by period of @PeriodID1..@PeriodID2, what changed its cost (FAAmt) and
-- depreciation (DepAmt): opening, purchase, adjustment, depreciation, return and liquidation.
CREATE PROCEDURE FA_rptCardDetail @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @AssetID nvarchar(50) = '%',
    @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT C.CardID, C.CardNo, C.AssetID, C.AssetName, C.BranchID, C.DepartmentID, C.UserID, C.FAAcctID, C.DepAcctID, C.UsedDate, C.FALife,
        H.PeriodID, H.DocumentDate, H.DocumentID, H.TransID, H.MemoVN, H.FAAmt, H.DepAmt
    INTO #rpt
    FROM (SELECT D.CardID, G.PeriodID, G.DocumentDate, CONVERT(nvarchar(50), G.PeriodID) AS DocumentID, G.TransID, G.MemoVN, D.FAAmt, D.DepAmt, G.iData
        FROM FA_tblFAMasterDetail D INNER JOIN FA_tblFAMaster G ON G.MRowID = D.MRowID
        UNION ALL SELECT D.CardID, G.PeriodID, G.DocumentDate, G.DocumentID, G.TransID, G.MemoVN,
            CASE WHEN G.IsPT = 1 THEN -D.BaseAmtBefVAT ELSE D.BaseAmtBefVAT END, 0, G.iData
        FROM FA_tblNewAssetDetail D INNER JOIN FA_tblNewAsset G ON G.MRowID = D.MRowID
        UNION ALL SELECT D.CardID, G.PeriodID, G.DocumentDate, G.DocumentID, G.TransID, G.MemoVN, D.FAAmt, D.DepAmt, G.iData
        FROM FA_tblAdjustmentDetail D INNER JOIN FA_tblAdjustment G ON G.MRowID = D.MRowID
        UNION ALL SELECT D.CardID, D.PeriodID, P.Date2, D.PeriodID, 'FZA', N'Khấu hao TSCĐ', 0, D.DepAmt, 2
        FROM FA_tblDepreciation D INNER JOIN AP_tblPeriodList P ON P.PeriodID = D.PeriodID
        UNION ALL SELECT D.CardID, G.PeriodID, G.DocumentDate, G.DocumentID, G.TransID, G.MemoVN, -D.FAAmt, -D.DepAmt, G.iData
        FROM FA_tblLiquidationDetail D INNER JOIN FA_tblLiquidation G ON G.MRowID = D.MRowID) H
        INNER JOIN dbo.FA_ftCardList(@SessionID, @AssetID) C ON C.CardID = H.CardID
    WHERE H.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND (@iData = 1 OR H.iData = 2 OR H.iData = @iData / 2)
    ORDER BY C.CardNo, H.DocumentDate, H.TransID
    EXEC FA_spReportOut @OutputName, '_FA_tmpCardDetail'
END
GO
-- Prepaid costs of @PeriodID1..@PeriodID2: allocated before the periods (AlloAmt1), in them (AlloAmt) and in all
-- (AlloAmt2), and what is left; @iOption 1 only the costs allocated in the periods, 2 every cost open in them.
CREATE PROCEDURE FA_rptPrecostAllo @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @iOption tinyint = 1,
    @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT * INTO #rpt FROM (
        SELECT L.PreRowID, L.DocumentID, L.DocumentDate, L.BranchID, L.AccountID, L.ExpAcctID, L.ObjectID, L.MemoVN, L.PreAmt, L.AlloLife,
            ISNULL((SELECT SUM(A.AlloAmt) FROM FA_tblPrecostAllo A WHERE A.PreRowID = L.PreRowID AND A.PeriodID < @PeriodID1), 0) AS AlloAmt1,
            ISNULL((SELECT SUM(A.AlloAmt) FROM FA_tblPrecostAllo A WHERE A.PreRowID = L.PreRowID AND A.PeriodID BETWEEN @PeriodID1 AND @PeriodID2), 0) AS AlloAmt,
            ISNULL((SELECT SUM(A.AlloAmt) FROM FA_tblPrecostAllo A WHERE A.PreRowID = L.PreRowID AND A.PeriodID <= @PeriodID2), 0) AS AlloAmt2,
            L.PreAmt - ISNULL((SELECT SUM(A.AlloAmt) FROM FA_tblPrecostAllo A WHERE A.PreRowID = L.PreRowID AND A.PeriodID <= @PeriodID2), 0) AS RemainAmt
        FROM FA_tblPrecostList L
        WHERE L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID') AND L.PeriodID <= @PeriodID2) R
    WHERE R.AlloAmt <> 0 OR (@iOption = 2 AND R.PreAmt > R.AlloAmt1)
    ORDER BY R.DocumentDate, R.DocumentID
    EXEC FA_spReportOut @OutputName, '_FA_tmpPrecostAllo'
END
GO
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post, and each save of these documents), through
-- GJ_spJournalEntry_Write, for the documents dated @Date1..@Date2: a new asset (FN) debits its asset account with the
-- amount after discount against the debt account, with the excise and import tax against their accounts, and the VAT
-- account against the debt account (an import's VAT against its own account); a return (FU, IsPT) the other way round; an
-- adjustment (FA) moves the change of cost and of depreciation between the card's accounts and the lines' other accounts;
-- a liquidation (FQ) bills the sale to the debt account and writes the asset off against its depreciation and cost account.
CREATE PROCEDURE FA_spNewAsset_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'FA') AS SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, DebtDate AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM FA_tblNewAsset
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID + '.' + CONVERT(nvarchar(1), K.k) AS RowID, D.FAAcctID AS DrAcctID,
        CASE K.k WHEN 1 THEN V.DebtAcctID WHEN 2 THEN V.ExciseAcctID ELSE V.TAXImpAcctID END AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        CASE K.k WHEN 1 THEN D.BaseAmtBefDisc - D.BaseAmtDisc WHEN 2 THEN D.ExciseBaseAmt ELSE D.ImpTaxBaseAmt END AS BaseAmt,
        CASE K.k WHEN 1 THEN D.OrglAmtBefDisc - D.OrglAmtDisc WHEN 2 THEN D.ExciseOrglAmt ELSE D.ImpTaxOrglAmt END AS OrglAmt, V.OrglID, V.JobID,
        V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 4 + K.k AS iRow
    INTO #L FROM FA_tblNewAsset V INNER JOIN FA_tblNewAssetDetail D ON D.MRowID = V.MRowID CROSS JOIN (SELECT 1 AS k UNION ALL SELECT 2 UNION ALL SELECT 3) K
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.4', V.VATAcctID, CASE WHEN V.IsImport = 1 THEN V.VATImpAcctID ELSE V.DebtAcctID END, V.ObjectID,
        NULL, D.BaseAmtVAT, D.OrglAmtVAT, V.OrglID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 4 + 4
    FROM FA_tblNewAsset V INNER JOIN FA_tblNewAssetDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H) AND V.IsNoneVAT = 0
    UPDATE #L SET DrAcctID = CrAcctID, CrAcctID = DrAcctID WHERE MRowID IN (SELECT MRowID FROM FA_tblNewAsset WHERE IsPT = 1)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
CREATE PROCEDURE FA_spAdjustment_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'FA') AS SystemID, ProfileID, CONVERT(nvarchar(50), NULL) AS ObjectID,
        CONVERT(nvarchar(10), NULL) AS OrglID, MemoVN, MemoEG, AutomaticText, CONVERT(datetime, NULL) AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM FA_tblAdjustment
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID + '.1' AS RowID, CASE WHEN D.FAAmt > 0 THEN C.FAAcctID ELSE D.OffFAAcctID END AS DrAcctID,
        CASE WHEN D.FAAmt > 0 THEN D.OffFAAcctID ELSE C.FAAcctID END AS CrAcctID, CONVERT(nvarchar(50), NULL) AS ObjectID,
        CONVERT(nvarchar(50), NULL) AS DebtID, ABS(D.FAAmt) AS BaseAmt, ABS(D.FAAmt) AS OrglAmt, CONVERT(nvarchar(10), NULL) AS OrglID,
        CONVERT(nvarchar(50), NULL) AS JobID, CONVERT(nvarchar(50), NULL) AS CostID,
        CONVERT(nvarchar(50), NULL) AS ACode1ID, CONVERT(nvarchar(50), NULL) AS ACode2ID, CONVERT(nvarchar(50), NULL) AS ACode3ID,
        CONVERT(nvarchar(50), NULL) AS ACode4ID, CONVERT(nvarchar(50), NULL) AS ACode5ID, D.Remarks, D.iRow * 2 - 1 AS iRow
    INTO #L FROM FA_tblAdjustment V INNER JOIN FA_tblAdjustmentDetail D ON D.MRowID = V.MRowID LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.2', CASE WHEN D.DepAmt > 0 THEN D.OffDepAcctID ELSE C.DepAcctID END,
        CASE WHEN D.DepAmt > 0 THEN C.DepAcctID ELSE D.OffDepAcctID END, NULL, NULL, ABS(D.DepAmt), ABS(D.DepAmt), NULL, NULL, NULL,
        NULL, NULL, NULL, NULL, NULL, D.Remarks, D.iRow * 2
    FROM FA_tblAdjustment V INNER JOIN FA_tblAdjustmentDetail D ON D.MRowID = V.MRowID LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
CREATE PROCEDURE FA_spLiquidation_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'FA') AS SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, DebtDate AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM FA_tblLiquidation
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID + '.1' AS RowID, V.DebtAcctID AS DrAcctID, D.SaleAcctID AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        D.BaseAmtBefVAT AS BaseAmt, D.OrglAmtBefVAT AS OrglAmt, V.OrglID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID,
        V.ACode5ID, D.Remarks, D.iRow * 4 - 3 AS iRow
    INTO #L FROM FA_tblLiquidation V INNER JOIN FA_tblLiquidationDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.2', V.DebtAcctID, V.VATAcctID, V.ObjectID, NULL, D.BaseAmtVAT, D.OrglAmtVAT, V.OrglID, V.JobID,
        V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 4 - 2
    FROM FA_tblLiquidation V INNER JOIN FA_tblLiquidationDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H) AND V.IsNoneVAT = 0
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.3', C.DepAcctID, C.FAAcctID, NULL, NULL, D.DepAmt, D.DepAmt, NULL, V.JobID, V.CostID,
        V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 4 - 1
    FROM FA_tblLiquidation V INNER JOIN FA_tblLiquidationDetail D ON D.MRowID = V.MRowID LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.4', D.CostAcctID, C.FAAcctID, NULL, NULL, D.FAAmt - D.DepAmt, D.FAAmt - D.DepAmt, NULL, V.JobID,
        V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 4
    FROM FA_tblLiquidation V INNER JOIN FA_tblLiquidationDetail D ON D.MRowID = V.MRowID LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
