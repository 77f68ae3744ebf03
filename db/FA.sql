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
-- @Where on alias F (the card).
CREATE PROCEDURE FA_spCardList_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT F.* FROM FA_tblCardList F' + dbo.AP_fWhere(@Where, '',
        'F.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY F.CardID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- New assets (FN) and returns to the vendor (FU, profiles with IsPT): aliases G (voucher) and P (profile).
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
    SET @SQL = 'SELECT G.*, G.ObjectID AS VenObjectID FROM FA_tblNewAsset G LEFT JOIN AP_tblProfileList P ON P.ProfileID = G.ProfileID' + dbo.AP_fWhere(@Where1, @Where2,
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
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post), through GJ_spJournalEntry_Write, for the documents dated
-- @Date1..@Date2: a new asset (FN, FU) debits its asset account and the VAT account and credits the debt account; an
-- adjustment (FA) moves the change of cost and of depreciation between the card's accounts and the lines' other accounts;
-- a liquidation (FQ) bills the sale to the debt account and writes the asset off against its depreciation and cost account.
CREATE PROCEDURE FA_spNewAsset_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'FA') AS SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, DebtDate AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM FA_tblNewAsset
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID + '.1' AS RowID, D.FAAcctID AS DrAcctID, V.DebtAcctID AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        D.BaseAmtBefVAT AS BaseAmt, D.OrglAmtBefVAT AS OrglAmt, V.OrglID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID,
        V.ACode5ID, D.Remarks, D.iRow * 2 - 1 AS iRow
    INTO #L FROM FA_tblNewAsset V INNER JOIN FA_tblNewAssetDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.2', V.VATAcctID, V.DebtAcctID, V.ObjectID, NULL, D.BaseAmtVAT, D.OrglAmtVAT, V.OrglID, V.JobID,
        V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 2
    FROM FA_tblNewAsset V INNER JOIN FA_tblNewAssetDetail D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H) AND V.IsNoneVAT = 0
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
