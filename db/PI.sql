-- PI: purchasing (015): the setup Libs JS_PISetup reads, requests, quotations, orders, purchases, returns, invoices,
-- prices and cost allocations.

CREATE TABLE PI_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsPRAutoClose bit NOT NULL DEFAULT 1,
    IsPOAutoClose bit NOT NULL DEFAULT 0,
    IsPOClosedBySO bit NOT NULL DEFAULT 0,
    iDenyOverDay int NOT NULL DEFAULT 0,
    iDenyEarlyDay int NOT NULL DEFAULT 0,
    IsDenyPIOverPO bit NOT NULL DEFAULT 0,
    IsColorPO bit NOT NULL DEFAULT 0,
    IsColorPR bit NOT NULL DEFAULT 0,
    IsBuyPrice bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE PI_spSetup_Save @IsPRAutoClose bit, @IsPOAutoClose bit, @IsPOClosedBySO bit, @iDenyEarlyDay int, @iDenyOverDay int,
    @IsDenyPIOverPO bit, @IsColorPO bit, @IsColorPR bit, @IsBuyPrice bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PI_tblSetup WHERE IsActive = 1) INSERT INTO PI_tblSetup (IsActive) VALUES (1)
    UPDATE PI_tblSetup SET IsPRAutoClose = @IsPRAutoClose, IsPOAutoClose = @IsPOAutoClose, IsPOClosedBySO = @IsPOClosedBySO,
        iDenyEarlyDay = @iDenyEarlyDay, iDenyOverDay = @iDenyOverDay, IsDenyPIOverPO = @IsDenyPIOverPO, IsColorPO = @IsColorPO,
        IsColorPR = @IsColorPR, IsBuyPrice = @IsBuyPrice, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO

-- Purchasing documents keep their header and lines in one table each (alias P; a purchase is also named G, the journal
-- header, by its screen's clauses) with a Selected tick for the pick lists. Lines come back with the item's name, units and
-- switches.
-- Purchase requests (PR) and the suppliers asked.
CREATE TABLE PI_tblPurchasingRequest (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    PBID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    BuymanID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    ContractID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iPRType tinyint NOT NULL DEFAULT 0,
    iPRDue tinyint NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PI_tblPurchasingRequestDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    PBMRowID nvarchar(50) NULL,
    PBDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PI_tblPurchasingRequestObj (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE PI_spPurchasingRequest_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(BIT, 0) AS Selected, P.* FROM PI_tblPurchasingRequest P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingRequestDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PI_tblPurchasingRequestDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PI_spPurchasingRequestObj_Load @MRowID nvarchar(50)
AS
    SELECT * FROM PI_tblPurchasingRequestObj WHERE (MRowID = @MRowID) ORDER BY ObjectID
GO
-- Quotations of suppliers (PQ), orders (PO).
CREATE TABLE PI_tblPurchasingQuotation (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    PRID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    VenObjectID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PI_tblPurchasingQuotationDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PI_spPurchasingQuotation_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(BIT, 0) AS Selected, P.* FROM PI_tblPurchasingQuotation P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingQuotationDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PI_tblPurchasingQuotationDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE PI_tblPurchasingOrder (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    PRID nvarchar(50) NULL,
    POID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    Barcode nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    Remarks nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    VenObjectID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    BuymanID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    ContractID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    DevNationID nvarchar(50) NULL,
    DevSONumber nvarchar(50) NULL,
    DevSODate datetime NULL,
    DevAddress nvarchar(500) NULL,
    DevName nvarchar(250) NULL,
    DevPayment nvarchar(50) NULL,
    DevReceiver nvarchar(250) NULL,
    DevShipper nvarchar(250) NULL,
    AutomaticText nvarchar(500) NULL,
    iPOType tinyint NOT NULL DEFAULT 0,
    iPODue tinyint NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsParentPO bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PI_tblPurchasingOrderDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    PBMRowID nvarchar(50) NULL,
    PBDRowID nvarchar(50) NULL,
    POMRowID nvarchar(50) NULL,
    PODRowID nvarchar(50) NULL,
    PRMRowID nvarchar(50) NULL,
    PRDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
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
    Date1 datetime NULL,
    Date2 datetime NULL,
    ScopePer decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PI_spPurchasingOrder_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(BIT, 0) AS Selected, P.* FROM PI_tblPurchasingOrder P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, ISNULL(C.IsDimension, CONVERT(bit, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage FROM PI_tblPurchasingOrderDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Purchases (PI) and returns to suppliers (PT, IsPT).
CREATE TABLE PI_tblPurchasingItem (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    IRSMRowID nvarchar(50) NULL,
    POID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    DebtDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    SystemID nvarchar(50) NULL,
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
    TAXImpAcctID nvarchar(50) NULL,
    VATImpAcctID nvarchar(50) NULL,
    ExciseAcctID nvarchar(50) NULL,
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
    TransporterID nvarchar(50) NULL,
    DevSINumber nvarchar(50) NULL,
    DevSIDate datetime NULL,
    DevNationID nvarchar(50) NULL,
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
CREATE TABLE PI_tblPurchasingItemDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PBMRowID nvarchar(50) NULL,
    POMRowID nvarchar(50) NULL,
    PODRowID nvarchar(50) NULL,
    PIMReturnID nvarchar(50) NULL,
    PIDReturnID nvarchar(50) NULL,
    POID nvarchar(50) NULL,
    IRSMRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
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
    LocationID nvarchar(50) NULL,
    InvAcctID nvarchar(50) NULL,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PI_spPurchasingItem_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(BIT, 0) AS Selected, G.* FROM PI_tblPurchasingItem G INNER JOIN (SELECT MRowID AS PMRowID, IsPT, IsHadVP, IsNoneVAT, IsImport, InvObjectID FROM PI_tblPurchasingItem) P ON P.PMRowID = G.MRowID' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingItemDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, ISNULL(C.IsDimension, CONVERT(bit, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage FROM PI_tblPurchasingItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Purchase invoices (VP), cost allocations onto purchases (PA), purchase prices (BPM).
CREATE TABLE PI_tblPurchasingInvoice (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PI_tblPurchasingInvoiceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PIMRowID nvarchar(50) NULL,
    PIDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PI_spPurchasingInvoice_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PI_tblPurchasingInvoice P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingInvoiceDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PI_tblPurchasingInvoiceDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE PI_tblPurchasingAllo (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PI_tblPurchasingAlloDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PIMRowID nvarchar(50) NULL,
    PIDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PI_spPurchasingAllo_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PI_tblPurchasingAllo P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingAlloDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, CASE WHEN D.InvQty = 0 THEN 0 ELSE D.OrglAmtBefDisc / D.InvQty END AS InvCost, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PI_tblPurchasingAlloDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE PI_tblPurchasingPrice (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PI_tblPurchasingPriceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    IsVolPrice bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PI_spPurchasingPrice_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PI_tblPurchasingPrice P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingPriceDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PI_tblPurchasingPriceDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Receipt schedule of order lines (PIS1).
CREATE PROCEDURE PI_spSchedulePI_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT D.RowID, P.MRowID, P.DocumentID, P.DocumentDate, P.VenObjectID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Date1, D.Date2 '
        + 'FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID'
        + dbo.AP_fWhere(@Where1, @Where2, 'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY D.Date1'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO

------------------------------------------------------------------------------------------------------------------------
-- Saving the documents: the screens stage their lines under @SessionID (..DetailTmp_Save, one call a line; the pick
-- lists of orders, plans and materials stage theirs the same way), then the header's _Save replaces the document's
-- lines with the staged ones and clears them. Lines taken from another document come back through the staging table
-- too (PI_spPurchasingDetail_Out), shaped as the document's own lines.
------------------------------------------------------------------------------------------------------------------------
CREATE TABLE PI_tblPurchasingDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    PBMRowID nvarchar(50) NULL,
    PBDRowID nvarchar(50) NULL,
    PRMRowID nvarchar(50) NULL,
    PRDRowID nvarchar(50) NULL,
    POMRowID nvarchar(50) NULL,
    PODRowID nvarchar(50) NULL,
    PIMRowID nvarchar(50) NULL,
    PIDRowID nvarchar(50) NULL,
    PIMReturnID nvarchar(50) NULL,
    PIDReturnID nvarchar(50) NULL,
    IRSMRowID nvarchar(50) NULL,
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
    IsVolPrice bit NULL,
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
    InvAcctID nvarchar(50) NULL,
    ScopePer decimal(28, 4) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL,
    iLock tinyint NULL
)
GO
-- The staged purchase lines where the location check (CF_spLocationList_Check) looks for them.
CREATE VIEW PI_tblPurchasingItemDetailTmp
AS
    SELECT SessionID, ItemID, StoreID, LocationID FROM PI_tblPurchasingDetailTmp
GO
CREATE TABLE PI_tblPurchasingRequestObjTmp (
    SessionID nvarchar(50) NOT NULL,
    ObjectID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL
)
GO
-- The staged lines of @SessionID as lines of a document (every column of the request, order and receipt lines, with
-- the item's name, units and switches), then cleared; a line staged without its own key gets a new one.
CREATE PROCEDURE PI_spPurchasingDetail_Out @SessionID nvarchar(50)
AS
BEGIN
    SELECT CONVERT(nvarchar(50), NEWID()) AS NewID, T.* INTO #Out FROM PI_tblPurchasingDetailTmp T WHERE T.SessionID = @SessionID
    DELETE FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID
    SELECT CASE WHEN ISNULL(T.RowID, '') = '' OR (SELECT COUNT(*) FROM #Out X WHERE X.RowID = T.RowID) > 1 THEN T.NewID ELSE T.RowID END AS RowID,
        CONVERT(nvarchar(50), '') AS MRowID, ISNULL(T.SOMRowID, '') AS SOMRowID, ISNULL(T.SODRowID, '') AS SODRowID,
        ISNULL(T.PBMRowID, '') AS PBMRowID, ISNULL(T.PBDRowID, '') AS PBDRowID, ISNULL(T.PRMRowID, '') AS PRMRowID,
        ISNULL(T.PRDRowID, '') AS PRDRowID, ISNULL(T.POMRowID, '') AS POMRowID, ISNULL(T.PODRowID, '') AS PODRowID,
        ISNULL(T.PIMRowID, '') AS PIMRowID, ISNULL(T.PIDRowID, '') AS PIDRowID, ISNULL(T.PIMReturnID, '') AS PIMReturnID,
        ISNULL(T.PIDReturnID, '') AS PIDReturnID, ISNULL(O.DocumentID, '') AS POID, ISNULL(T.IRSMRowID, '') AS IRSMRowID, T.ItemID,
        ISNULL(T.ColorID, '') AS ColorID, ISNULL(T.ItemSize, 0) AS ItemSize, ISNULL(T.StoreID, '') AS StoreID,
        ISNULL(T.LocationID, '') AS LocationID, ISNULL(T.Factor, 1) AS Factor, ISNULL(T.InvQty, 0) AS InvQty, ISNULL(T.VolQty, 0) AS VolQty,
        ISNULL(T.PkgQty, 0) AS PkgQty, ISNULL(T.InvCost, 0) AS InvCost, ISNULL(T.VolCost, 0) AS VolCost,
        ISNULL(T.OrglAmtBefDisc, 0) AS OrglAmtBefDisc, ISNULL(T.BaseAmtBefDisc, 0) AS BaseAmtBefDisc, ISNULL(T.DiscPercent, 0) AS DiscPercent,
        ISNULL(T.OrglAmtDisc, 0) AS OrglAmtDisc, ISNULL(T.BaseAmtDisc, 0) AS BaseAmtDisc, ISNULL(T.ExcisePercent, 0) AS ExcisePercent,
        ISNULL(T.ExciseOrglAmt, 0) AS ExciseOrglAmt, ISNULL(T.ExciseBaseAmt, 0) AS ExciseBaseAmt, ISNULL(T.ImpTaxPercent, 0) AS ImpTaxPercent,
        ISNULL(T.ImpTaxOrglAmt, 0) AS ImpTaxOrglAmt, ISNULL(T.ImpTaxBaseAmt, 0) AS ImpTaxBaseAmt, ISNULL(T.VATID, '') AS VATID,
        ISNULL(T.OrglAmtBefVAT, 0) AS OrglAmtBefVAT, ISNULL(T.BaseAmtBefVAT, 0) AS BaseAmtBefVAT, ISNULL(T.OrglAmtVAT, 0) AS OrglAmtVAT,
        ISNULL(T.BaseAmtVAT, 0) AS BaseAmtVAT, ISNULL(T.OrglAmtBefVAT, 0) + ISNULL(T.OrglAmtVAT, 0) AS OrglAmtAftVAT,
        ISNULL(T.BaseAmtBefVAT, 0) + ISNULL(T.BaseAmtVAT, 0) AS BaseAmtAftVAT, ISNULL(T.InvAcctID, I.InvAcctID) AS InvAcctID,
        ISNULL(T.ScopePer, 0) AS ScopePer, T.Date1, T.Date2, ISNULL(T.Remarks, '') AS Remarks, ISNULL(T.iRow, 0) AS iRow,
        ISNULL(T.iLock, 0) AS iLock, I.ItemName, I.InvUMID, I.VolUMID, I.PkgUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor,
        ISNULL(C.IsDimension, CONVERT(bit, 0)) AS IsDimension, ISNULL(C.Acreage, 0) AS Acreage
    FROM #Out T LEFT JOIN CF_tblItemList I ON I.ItemID = T.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = T.ColorID
        LEFT JOIN PI_tblPurchasingOrder O ON O.MRowID = T.POMRowID
    ORDER BY T.iRow, T.ItemID
END
GO
-- Marks how far the requests are ordered and the orders received: iStatus 1 in part, 2 in full; a full one is closed
-- where the setup closes them so; iPRDue/iPODue as the server's due step gives them. Ordered lines that are received are
-- locked (iLock 2).
CREATE PROCEDURE PI_spPurchasing_Status
AS
BEGIN
    DECLARE @IsPRAutoClose bit, @IsPOAutoClose bit
    SELECT @IsPRAutoClose = IsPRAutoClose, @IsPOAutoClose = IsPOAutoClose FROM PI_tblSetup WHERE IsActive = 1
    SELECT D.MRowID, D.InvQty, ISNULL((SELECT SUM(O.InvQty) FROM PI_tblPurchasingOrderDetail O WHERE O.PRDRowID = D.RowID), 0) AS DoneQty
    INTO #PR FROM PI_tblPurchasingRequestDetail D
    UPDATE PI_tblPurchasingRequest SET
        iStatus = CASE WHEN NOT EXISTS (SELECT 1 FROM #PR X WHERE X.MRowID = PI_tblPurchasingRequest.MRowID AND X.DoneQty > 0) THEN 0
            WHEN EXISTS (SELECT 1 FROM #PR X WHERE X.MRowID = PI_tblPurchasingRequest.MRowID AND X.DoneQty < X.InvQty) THEN 1 ELSE 2 END
    UPDATE PI_tblPurchasingRequest SET IsClosed = CASE WHEN iStatus = 2 AND ISNULL(@IsPRAutoClose, 0) = 1 THEN 1 ELSE IsClosed END
    UPDATE PI_tblPurchasingRequest SET iPRDue = dbo.AD_fDueState(IsClosed, iStatus,
        (SELECT MIN(D.Date2) FROM PI_tblPurchasingRequestDetail D WHERE D.MRowID = PI_tblPurchasingRequest.MRowID))
    SELECT D.RowID, D.MRowID, D.InvQty, ISNULL((SELECT SUM(L.InvQty) FROM PI_tblPurchasingItemDetail L INNER JOIN PI_tblPurchasingItem P
        ON P.MRowID = L.MRowID WHERE L.PODRowID = D.RowID AND P.IsPT = 0), 0) AS DoneQty
    INTO #PO FROM PI_tblPurchasingOrderDetail D
    UPDATE PI_tblPurchasingOrderDetail SET iLock = CASE WHEN EXISTS (SELECT 1 FROM #PO X WHERE X.RowID = PI_tblPurchasingOrderDetail.RowID
        AND X.DoneQty > 0) THEN 2 WHEN iLock = 2 THEN 0 ELSE iLock END
    UPDATE PI_tblPurchasingOrder SET
        iStatus = CASE WHEN NOT EXISTS (SELECT 1 FROM #PO X WHERE X.MRowID = PI_tblPurchasingOrder.MRowID AND X.DoneQty > 0) THEN 0
            WHEN EXISTS (SELECT 1 FROM #PO X WHERE X.MRowID = PI_tblPurchasingOrder.MRowID AND X.DoneQty < X.InvQty) THEN 1 ELSE 2 END
    UPDATE PI_tblPurchasingOrder SET IsClosed = CASE WHEN iStatus = 2 AND ISNULL(@IsPOAutoClose, 0) = 1 THEN 1 ELSE IsClosed END
    UPDATE PI_tblPurchasingOrder SET iPODue = dbo.AD_fDueState(IsClosed, iStatus,
        (SELECT MIN(D.Date2) FROM PI_tblPurchasingOrderDetail D WHERE D.MRowID = PI_tblPurchasingOrder.MRowID))
END
GO

-- Requests (PR): item lines and the suppliers asked.
CREATE PROCEDURE PI_spPurchasingRequestDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @SODRowID nvarchar(50),
    @PBMRowID nvarchar(50), @PBDRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50),
    @Date1 datetime, @Date2 datetime, @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @Remarks nvarchar(500),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, SOMRowID, SODRowID, PBMRowID, PBDRowID, ItemID, ColorID, ItemSize, StoreID,
        Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @SODRowID, @PBMRowID, @PBDRowID, @ItemID, @ColorID, @ItemSize, @StoreID,
        @Date1, @Date2, @Factor, @InvQty, @VolQty, @Remarks, @iRow)
GO
CREATE PROCEDURE PI_spPurchasingRequestObjTmp_Save @ObjectID nvarchar(50), @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingRequestObjTmp (SessionID, ObjectID, Remarks) VALUES (@SessionID, @ObjectID, @Remarks)
GO
CREATE PROCEDURE PI_spPurchasingRequest_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @BuymanID nvarchar(50), @ExecutorID nvarchar(50), @ContractID nvarchar(50), @iPRType tinyint,
    @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(500),
    @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PI_tblPurchasingRequest WHERE MRowID = @MRowID)
        INSERT INTO PI_tblPurchasingRequest (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PI_tblPurchasingRequest SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, BuymanID = @BuymanID,
        ExecutorID = @ExecutorID, ContractID = @ContractID, iPRType = @iPRType, ProfileID = @ProfileID, BranchID = @BranchID, iApp = @iApp,
        iStatus = @iStatus, AutomaticText = @AutomaticText
    WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingRequestDetail WHERE MRowID = @MRowID
    INSERT INTO PI_tblPurchasingRequestDetail (RowID, MRowID, SOMRowID, SODRowID, PBMRowID, PBDRowID, ItemID, ColorID, ItemSize, StoreID,
        Factor, InvQty, VolQty, Date1, Date2, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SOMRowID, SODRowID, PBMRowID, PBDRowID, ItemID, ColorID,
        ISNULL(ItemSize, 0), StoreID, ISNULL(Factor, 1), ISNULL(InvQty, 0), ISNULL(VolQty, 0), Date1, Date2, Remarks, ISNULL(iRow, 0)
    FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID
    DELETE FROM PI_tblPurchasingRequestObj WHERE MRowID = @MRowID
    INSERT INTO PI_tblPurchasingRequestObj (RowID, MRowID, ObjectID, Remarks)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, ObjectID, Remarks FROM PI_tblPurchasingRequestObjTmp
    WHERE SessionID = @SessionID AND ISNULL(ObjectID, '') <> ''
    DELETE FROM PI_tblPurchasingRequestObjTmp WHERE SessionID = @SessionID
    EXEC PI_spPurchasing_Status
END
GO
CREATE PROCEDURE PI_spPurchasingRequest_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PI_tblPurchasingRequestDetail WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingRequestObj WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingRequest WHERE MRowID = @MRowID
END
GO
-- Lines picked elsewhere and staged under @SessionID: the sales order and master plan picks, the production plan pick.
CREATE PROCEDURE PI_spPurchasingRequestDetail_SO @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_Out @SessionID
GO
CREATE PROCEDURE PI_spPurchasingRequestDetail_PB @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_Out @SessionID
GO
-- Items picked in AL_frmItemSelected (AP_tblItemList under @SessionID) as new lines: the item's store, factor, stock
-- account and input VAT, nothing asked yet.
CREATE PROCEDURE PI_spPurchasingDetail_CFI @SessionID nvarchar(50)
AS
BEGIN
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, ItemID, ColorID, ItemSize, StoreID, Factor, InvQty, VolQty, VATID, InvAcctID, Date1, Date2, iRow)
    SELECT @SessionID, I.ItemID, ISNULL(L.ColorID, 'ZZZ'), L.ItemSize, I.StoreID, I.Factor1, 0, 0, I.InVATID, I.InvAcctID,
        CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)), CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)), L.RowID
    FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID WHERE L.SessionID = @SessionID
    EXEC PI_spPurchasingDetail_Out @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingRequestDetail_CFI @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_CFI @SessionID
GO
-- Lines imported from the workstation's sheet z<OutputName>_<TransID> (JS_frmImport): item, colour, size, store,
-- quantity, cost and VAT code; the amounts are quantity times cost.
CREATE PROCEDURE PI_spPurchasingDetail_Imp @OutputName nvarchar(100), @TransID nvarchar(50)
AS
BEGIN
    DECLARE @SessionID nvarchar(50)
    SET @SessionID = CONVERT(nvarchar(50), NEWID())
    CREATE TABLE #Imp (ItemID nvarchar(50), ColorID nvarchar(50), ItemSize decimal(28, 4), StoreID nvarchar(50), InvQty decimal(28, 4),
        InvCost decimal(28, 4), VATID nvarchar(50), Remarks nvarchar(500))
    INSERT INTO #Imp EXEC ('SELECT ItemID, ColorID, ItemSize, StoreID, InvQty, InvCost, VATID, Remarks FROM [z' + @OutputName + '_' + @TransID + ']')
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, ItemID, ColorID, ItemSize, StoreID, Factor, InvQty, VolQty, InvCost, VolCost,
        OrglAmtBefDisc, BaseAmtBefDisc, OrglAmtBefVAT, BaseAmtBefVAT, VATID, InvAcctID, Date1, Date2, Remarks)
    SELECT @SessionID, X.ItemID, ISNULL(X.ColorID, 'ZZZ'), ISNULL(X.ItemSize, 0), ISNULL(X.StoreID, I.StoreID), I.Factor1, ISNULL(X.InvQty, 0),
        ISNULL(X.InvQty, 0) * I.Factor1, ISNULL(X.InvCost, 0), ISNULL(X.InvCost, 0) / I.Factor1, ISNULL(X.InvQty, 0) * ISNULL(X.InvCost, 0),
        ISNULL(X.InvQty, 0) * ISNULL(X.InvCost, 0), ISNULL(X.InvQty, 0) * ISNULL(X.InvCost, 0), ISNULL(X.InvQty, 0) * ISNULL(X.InvCost, 0),
        ISNULL(X.VATID, I.InVATID), I.InvAcctID, CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)),
        CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)), X.Remarks
    FROM #Imp X INNER JOIN CF_tblItemList I ON I.ItemID = X.ItemID
    EXEC PI_spPurchasingDetail_Out @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingRequestDetail_Imp @OutputName nvarchar(100)
AS
    EXEC PI_spPurchasingDetail_Imp @OutputName, 'PR'
GO
-- The materials a sales order numbered @SOID needs: each order line through its item's production norm (materials per
-- Factor1 finished units), an item without a norm as itself; less what requests (@TransID PR) or orders (PO) already
-- took for the line.
CREATE PROCEDURE PI_spPurchasing_SOCalc @SOID nvarchar(50), @TransID nvarchar(50)
AS
BEGIN
    SELECT S.MRowID AS SOMRowID, D.RowID AS SODRowID, D.ItemID, ISNULL(M.MItemID, D.ItemID) AS MItemID,
        ISNULL(M.MColorID, ISNULL(D.ColorID, 'ZZZ')) AS MColorID, CONVERT(int, ISNULL(M.MItemSize, ISNULL(D.ItemSize, 0))) AS MItemSize,
        D.Date1, D.Date2, D.InvQty * CASE WHEN M.RowID IS NULL THEN 1 ELSE M.InvQty / N.Factor1 END AS InvQty
    INTO #Need
    FROM SI_tblSellingOrder S INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = S.MRowID
        LEFT JOIN PM_tblProductionNorm N ON N.FItemID = D.ItemID AND N.IsLocked = 0
        LEFT JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID
    WHERE S.DocumentID = @SOID
    SELECT CONVERT(bit, 0) AS Selected, X.SOMRowID, X.SODRowID, X.ItemID, F.ItemName, X.MItemID, I.ItemName AS MItemName, X.MColorID,
        X.MItemSize, I.StoreID, I.InVATID AS VATID, X.Date1, X.Date2, I.Factor1 AS Factor, I.InvUMID, I.VolUMID, X.InvQty - X.DoneQty AS InvQty,
        (X.InvQty - X.DoneQty) * I.Factor1 AS VolQty
    FROM (SELECT N.*, CASE WHEN @TransID = 'PR'
            THEN ISNULL((SELECT SUM(R.InvQty) FROM PI_tblPurchasingRequestDetail R WHERE R.SODRowID = N.SODRowID AND R.ItemID = N.MItemID), 0)
            ELSE ISNULL((SELECT SUM(O.InvQty) FROM PI_tblPurchasingOrderDetail O WHERE O.SODRowID = N.SODRowID AND O.ItemID = N.MItemID), 0)
            END AS DoneQty FROM #Need N) X
        INNER JOIN CF_tblItemList I ON I.ItemID = X.MItemID LEFT JOIN CF_tblItemList F ON F.ItemID = X.ItemID
    WHERE X.InvQty > X.DoneQty
    ORDER BY X.ItemID, X.MItemID
END
GO
CREATE PROCEDURE PI_spPurchasingRequestDetail_SOCalc @SOID nvarchar(50)
AS
    EXEC PI_spPurchasing_SOCalc @SOID, 'PR'
GO
-- The purchases the master plan of the sales order @SOID lays out (SI_tblMasterPlanSub RecType 0) for the branch, and
-- for the vendor where one is given; less what requests (@TransID PR) or orders (PO) already took for the plan line.
CREATE PROCEDURE PI_spPurchasing_SMPCalc @SOID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50), @TransID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, X.SOMRowID, X.SODRowID, X.ObjectID, X.ItemID, I.ItemName, X.ColorID, X.ItemSize, I.StoreID,
        I.InVATID AS VATID, X.Date1, X.Date2, I.Factor1 AS Factor, I.InvUMID, I.VolUMID, X.InvQty - X.DoneQty AS InvQty,
        (X.InvQty - X.DoneQty) * I.Factor1 AS VolQty, X.InvCost, X.VolCost
    FROM (SELECT P.SOMRowID, P.SODRowID, P.ObjectID, P.ItemID, ISNULL(P.ColorID, 'ZZZ') AS ColorID, CONVERT(int, ISNULL(P.ItemSize, 0)) AS ItemSize,
            P.Date1, P.Date2, P.InvQty, P.InvCost, P.VolCost, CASE WHEN @TransID = 'PR'
            THEN ISNULL((SELECT SUM(R.InvQty) FROM PI_tblPurchasingRequestDetail R WHERE R.SODRowID = P.SODRowID AND R.ItemID = P.ItemID), 0)
            ELSE ISNULL((SELECT SUM(O.InvQty) FROM PI_tblPurchasingOrderDetail O WHERE O.SODRowID = P.SODRowID AND O.ItemID = P.ItemID), 0)
            END AS DoneQty
        FROM SI_tblMasterPlanSub P INNER JOIN SI_tblSellingOrder S ON S.MRowID = P.SOMRowID
        WHERE S.DocumentID = @SOID AND P.RecType = 0 AND ISNULL(P.BranchID, '') IN ('', ISNULL(@BranchID, ''))
            AND (ISNULL(@ObjectID, '') = '' OR P.ObjectID = @ObjectID)) X
        INNER JOIN CF_tblItemList I ON I.ItemID = X.ItemID
    WHERE X.InvQty > X.DoneQty
    ORDER BY X.ItemID
GO
CREATE PROCEDURE PI_spPurchasingRequestDetail_SMPCalc @SOID nvarchar(50), @BranchID nvarchar(50)
AS
    EXEC PI_spPurchasing_SMPCalc @SOID, @BranchID, '', 'PR'
GO
-- The documents of PI_frmEntry (quotations, invoices received, cost allocations, price lists): the header in @Table,
-- its lines in @Table + 'Detail' from the staged columns @Cols; a new document is approved unless its transaction asks
-- for approval (AP_tblTransList IsApp).
CREATE PROCEDURE PI_spPurchasingEntry_Save @Table nvarchar(100), @Cols nvarchar(1000), @MRowID nvarchar(50), @DocumentID nvarchar(50),
    @DocumentDate datetime, @ObjectID nvarchar(50), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @BranchID nvarchar(50),
    @MemoVN nvarchar(500), @TransID nvarchar(50), @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'IF NOT EXISTS (SELECT 1 FROM ' + @Table + ' WHERE MRowID = @MRowID) INSERT INTO ' + @Table + ' (MRowID, CreatorID, iApp) '
        + 'VALUES (@MRowID, @CreatorID, ISNULL((SELECT CASE WHEN IsApp = 1 THEN 1 ELSE 2 END FROM AP_tblTransList WHERE TransID = @TransID), 2)) '
        + 'UPDATE ' + @Table + ' SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate, '
        + 'PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, ObjectID = @ObjectID, OrglID = @OrglID, OrglRate = @OrglRate, '
        + 'BranchID = @BranchID, MemoVN = @MemoVN, AutomaticText = @AutomaticText WHERE MRowID = @MRowID '
        + 'DELETE FROM ' + @Table + 'Detail WHERE MRowID = @MRowID '
        + 'INSERT INTO ' + @Table + 'Detail (RowID, MRowID, ' + @Cols + ', iRow) SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, '
        + @Cols + ', ISNULL(iRow, 0) FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '''') <> '''' '
        + 'DELETE FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @ObjectID nvarchar(50), @OrglID nvarchar(10),
        @OrglRate decimal(28, 4), @BranchID nvarchar(50), @MemoVN nvarchar(500), @TransID nvarchar(50), @AutomaticText nvarchar(500),
        @CreatorID nvarchar(50), @SessionID nvarchar(50)', @MRowID = @MRowID, @DocumentID = @DocumentID, @DocumentDate = @DocumentDate,
        @ObjectID = @ObjectID, @OrglID = @OrglID, @OrglRate = @OrglRate, @BranchID = @BranchID, @MemoVN = @MemoVN, @TransID = @TransID,
        @AutomaticText = @AutomaticText, @CreatorID = @CreatorID, @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingEntry_Del @Table nvarchar(100), @MRowID nvarchar(50)
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'DELETE FROM ' + @Table + 'Detail WHERE MRowID = @MRowID DELETE FROM ' + @Table + ' WHERE MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
END
GO
-- Quotations (PQ): the supplier quoting is the vendor the orders pick them by.
CREATE PROCEDURE PI_spPurchasingQuotationDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @InvQty decimal(28, 4), @InvCost decimal(28, 4), @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4), @VATID nvarchar(50),
    @BaseAmtVAT decimal(28, 4), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, InvQty, InvCost, OrglAmtBefDisc, BaseAmtBefDisc, VATID,
        BaseAmtVAT, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @ItemID, @ColorID, @ItemSize, @InvQty, @InvCost, @OrglAmtBefDisc, @BaseAmtBefDisc, @VATID, @BaseAmtVAT,
        @Remarks, @iRow)
GO
CREATE PROCEDURE PI_spPurchasingQuotation_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @ObjectID nvarchar(50),
    @OrglID nvarchar(10), @OrglRate decimal(28, 4), @BranchID nvarchar(50), @MemoVN nvarchar(500), @TransID nvarchar(50),
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    EXEC PI_spPurchasingEntry_Save 'PI_tblPurchasingQuotation', 'ItemID, ColorID, ItemSize, InvQty, InvCost, OrglAmtBefDisc, BaseAmtBefDisc, VATID, BaseAmtVAT, Remarks',
        @MRowID, @DocumentID, @DocumentDate, @ObjectID, @OrglID, @OrglRate, @BranchID, @MemoVN, @TransID, @AutomaticText, @CreatorID, @SessionID
    UPDATE PI_tblPurchasingQuotation SET VenObjectID = @ObjectID, PRID = ISNULL(PRID, '') WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PI_spPurchasingQuotation_Del @MRowID nvarchar(50)
AS
    EXEC PI_spPurchasingEntry_Del 'PI_tblPurchasingQuotation', @MRowID
GO
-- Purchase prices (BPM): a line is the vendor's price of an item, colour and size from the document date on, for a
-- quantity from InvQty up; PI_spPurchasingPrice_Get gives the latest one that applies.
CREATE PROCEDURE PI_spPurchasingPriceDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @InvQty decimal(28, 4), @InvCost decimal(28, 4), @VolCost decimal(28, 4), @IsVolPrice bit, @Remarks nvarchar(500), @iRow int,
    @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, InvQty, InvCost, VolCost, IsVolPrice, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @ItemID, @ColorID, @ItemSize, @InvQty, @InvCost, @VolCost, @IsVolPrice, @Remarks, @iRow)
GO
CREATE PROCEDURE PI_spPurchasingPrice_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @ObjectID nvarchar(50),
    @OrglID nvarchar(10), @OrglRate decimal(28, 4), @BranchID nvarchar(50), @MemoVN nvarchar(500), @TransID nvarchar(50),
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingEntry_Save 'PI_tblPurchasingPrice', 'ItemID, ColorID, ItemSize, InvQty, InvCost, VolCost, IsVolPrice, Remarks',
        @MRowID, @DocumentID, @DocumentDate, @ObjectID, @OrglID, @OrglRate, @BranchID, @MemoVN, @TransID, @AutomaticText, @CreatorID, @SessionID
GO
CREATE PROCEDURE PI_spPurchasingPrice_Del @MRowID nvarchar(50)
AS
    EXEC PI_spPurchasingEntry_Del 'PI_tblPurchasingPrice', @MRowID
GO
CREATE PROCEDURE PI_spPurchasingPrice_Get @Date datetime, @BranchID nvarchar(50), @OrglID nvarchar(10), @ObjectID nvarchar(50),
    @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4)
AS
    SELECT TOP 1 D.InvCost, D.VolCost, D.IsVolPrice
    FROM PI_tblPurchasingPriceDetail D INNER JOIN PI_tblPurchasingPrice P ON P.MRowID = D.MRowID
    WHERE P.DocumentDate < DATEADD(day, 1, @Date) AND P.iApp >= 1 AND P.IsLocked = 0 AND P.OrglID = @OrglID AND P.ObjectID = @ObjectID
        AND ISNULL(P.BranchID, '') IN ('', ISNULL(@BranchID, '')) AND D.ItemID = @ItemID AND ISNULL(D.ColorID, 'ZZZ') IN ('ZZZ', '', ISNULL(@ColorID, 'ZZZ'))
        AND D.ItemSize IN (0, ISNULL(@ItemSize, 0)) AND D.InvQty <= ISNULL(@InvQty, 0)
    ORDER BY P.DocumentDate DESC, D.InvQty DESC
GO
-- Orders (PO). Lines taken from requests (PRMRowID/PRDRowID), sales orders (SO), production plans (PB) or a parent
-- order (PO) keep their item (iLock 1); PI_spPurchasing_Status marks how far the requests are ordered.
CREATE PROCEDURE PI_spPurchasingOrderDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @SODRowID nvarchar(50),
    @PBMRowID nvarchar(50), @PBDRowID nvarchar(50), @POMRowID nvarchar(50), @PODRowID nvarchar(50), @PRMRowID nvarchar(50),
    @PRDRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50), @Date1 datetime,
    @Date2 datetime, @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @InvCost decimal(28, 4), @VolCost decimal(28, 4),
    @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4), @DiscPercent decimal(28, 4), @OrglAmtDisc decimal(28, 4),
    @BaseAmtDisc decimal(28, 4), @ExcisePercent decimal(28, 4), @ExciseOrglAmt decimal(28, 4), @ExciseBaseAmt decimal(28, 4),
    @ImpTaxPercent decimal(28, 4), @ImpTaxOrglAmt decimal(28, 4), @ImpTaxBaseAmt decimal(28, 4), @VATID nvarchar(50),
    @OrglAmtBefVAT decimal(28, 4), @BaseAmtBefVAT decimal(28, 4), @OrglAmtVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4),
    @ScopePer decimal(28, 4), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, SOMRowID, SODRowID, PBMRowID, PBDRowID, POMRowID, PODRowID, PRMRowID, PRDRowID,
        ItemID, ColorID, ItemSize, StoreID, Date1, Date2, Factor, InvQty, VolQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent,
        OrglAmtDisc, BaseAmtDisc, ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID,
        OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, ScopePer, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @SODRowID, @PBMRowID, @PBDRowID, @POMRowID, @PODRowID, @PRMRowID, @PRDRowID,
        @ItemID, @ColorID, @ItemSize, @StoreID, @Date1, @Date2, @Factor, @InvQty, @VolQty, @InvCost, @VolCost, @OrglAmtBefDisc, @BaseAmtBefDisc,
        @DiscPercent, @OrglAmtDisc, @BaseAmtDisc, @ExcisePercent, @ExciseOrglAmt, @ExciseBaseAmt, @ImpTaxPercent, @ImpTaxOrglAmt, @ImpTaxBaseAmt,
        @VATID, @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT, @ScopePer, @Remarks, @iRow)
GO
CREATE PROCEDURE PI_spPurchasingOrder_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @Remarks nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @VenObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @BuymanID nvarchar(50), @PaymentID nvarchar(50), @ContractID nvarchar(50), @ExecutorID nvarchar(50),
    @iPOType tinyint, @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @DevSONumber nvarchar(50), @DevSODate datetime,
    @DevNationID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250), @DevReceiver nvarchar(250),
    @DevPayment nvarchar(50), @IsParentPO bit, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(500), @CreatorID nvarchar(50),
    @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PI_tblPurchasingOrder WHERE MRowID = @MRowID)
        INSERT INTO PI_tblPurchasingOrder (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PI_tblPurchasingOrder SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, Remarks = @Remarks,
        ProfileID = @ProfileID, BranchID = @BranchID, VenObjectID = @VenObjectID, InvObjectID = @InvObjectID, BuymanID = @BuymanID,
        ExecutorID = @ExecutorID, PaymentID = @PaymentID, ContractID = @ContractID, OrglID = @OrglID, OrglRate = @OrglRate,
        DevNationID = @DevNationID, DevSONumber = @DevSONumber, DevSODate = @DevSODate, DevAddress = @DevAddress, DevName = @DevName,
        DevPayment = @DevPayment, DevReceiver = @DevReceiver, DevShipper = @DevShipper, AutomaticText = @AutomaticText, iPOType = @iPOType,
        iApp = @iApp, iStatus = @iStatus, IsParentPO = @IsParentPO
    WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingOrderDetail WHERE MRowID = @MRowID
    INSERT INTO PI_tblPurchasingOrderDetail (RowID, MRowID, SOMRowID, SODRowID, PBMRowID, PBDRowID, POMRowID, PODRowID, PRMRowID, PRDRowID,
        ItemID, ColorID, ItemSize, StoreID, Factor, InvQty, VolQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc,
        BaseAmtDisc, ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID, OrglAmtBefVAT, BaseAmtBefVAT,
        OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, Date1, Date2, ScopePer, Remarks, iRow, iLock)
    SELECT ISNULL(T.RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, T.SOMRowID, T.SODRowID, T.PBMRowID, T.PBDRowID, T.POMRowID, T.PODRowID,
        T.PRMRowID, T.PRDRowID, T.ItemID, T.ColorID, ISNULL(T.ItemSize, 0), T.StoreID, ISNULL(T.Factor, 1), ISNULL(T.InvQty, 0),
        ISNULL(T.VolQty, 0), ISNULL(T.InvCost, 0), ISNULL(T.VolCost, 0), ISNULL(T.OrglAmtBefDisc, 0), ISNULL(T.BaseAmtBefDisc, 0),
        ISNULL(T.DiscPercent, 0), ISNULL(T.OrglAmtDisc, 0), ISNULL(T.BaseAmtDisc, 0), ISNULL(T.ExcisePercent, 0), ISNULL(T.ExciseOrglAmt, 0),
        ISNULL(T.ExciseBaseAmt, 0), ISNULL(T.ImpTaxPercent, 0), ISNULL(T.ImpTaxOrglAmt, 0), ISNULL(T.ImpTaxBaseAmt, 0), T.VATID,
        ISNULL(T.OrglAmtBefVAT, 0), ISNULL(T.BaseAmtBefVAT, 0), ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtVAT, 0),
        ISNULL(T.OrglAmtBefVAT, 0) + ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtBefVAT, 0) + ISNULL(T.BaseAmtVAT, 0), T.Date1, T.Date2,
        ISNULL(T.ScopePer, 0), T.Remarks, ISNULL(T.iRow, 0),
        CASE WHEN EXISTS (SELECT 1 FROM PI_tblPurchasingRequestDetail R WHERE R.RowID = T.PRDRowID)
            OR EXISTS (SELECT 1 FROM SI_tblSellingOrderDetail S WHERE S.RowID = T.SODRowID)
            OR EXISTS (SELECT 1 FROM PM_tblProductionPlanM B WHERE B.RowID = T.PBDRowID)
            OR EXISTS (SELECT 1 FROM PI_tblPurchasingOrderDetail O WHERE O.RowID = T.PODRowID) THEN 1 ELSE 0 END
    FROM PI_tblPurchasingDetailTmp T WHERE T.SessionID = @SessionID AND ISNULL(T.ItemID, '') <> ''
    DELETE FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID
    UPDATE PI_tblPurchasingOrder SET
        PRID = (SELECT MIN(R.DocumentID) FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingRequest R ON R.MRowID = D.PRMRowID WHERE D.MRowID = @MRowID),
        SOID = (SELECT MIN(S.DocumentID) FROM PI_tblPurchasingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.SOMRowID WHERE D.MRowID = @MRowID),
        POID = (SELECT MIN(O.DocumentID) FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder O ON O.MRowID = D.POMRowID WHERE D.MRowID = @MRowID)
    WHERE MRowID = @MRowID
    EXEC PI_spPurchasing_Status
END
GO
CREATE PROCEDURE PI_spPurchasingOrder_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PI_tblPurchasingOrderDetail WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingOrder WHERE MRowID = @MRowID
    EXEC PI_spPurchasing_Status
END
GO
-- Request lines still to order, of the requests picked (AP_DocumentList under @SessionID) or numbered @PRID, with the
-- item's store, factor and input VAT.
CREATE PROCEDURE PI_spPurchasingOrder_FromPR @SessionID nvarchar(50), @PRID nvarchar(50)
AS
BEGIN
    DECLARE @Out nvarchar(50)
    SET @Out = CONVERT(nvarchar(50), NEWID())
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, PRMRowID, PRDRowID, SOMRowID, SODRowID, PBMRowID, PBDRowID, ItemID, ColorID, ItemSize,
        StoreID, Factor, InvQty, VolQty, VATID, Date1, Date2, Remarks, iRow, iLock)
    SELECT @Out, D.MRowID, D.RowID, D.SOMRowID, D.SODRowID, D.PBMRowID, D.PBDRowID, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, D.Factor,
        D.InvQty - ISNULL(O.InvQty, 0), (D.InvQty - ISNULL(O.InvQty, 0)) * D.Factor, I.InVATID, D.Date1, D.Date2, D.Remarks, D.iRow, 1
    FROM PI_tblPurchasingRequestDetail D INNER JOIN PI_tblPurchasingRequest R ON R.MRowID = D.MRowID
        LEFT JOIN (SELECT PRDRowID, SUM(InvQty) AS InvQty FROM PI_tblPurchasingOrderDetail GROUP BY PRDRowID) O ON O.PRDRowID = D.RowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (R.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID') OR R.DocumentID = @PRID)
        AND D.InvQty > ISNULL(O.InvQty, 0)
    EXEC PI_spPurchasingDetail_Out @Out
END
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_PR @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingOrder_FromPR @SessionID, NULL
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_PRID @PRID nvarchar(50)
AS
    EXEC PI_spPurchasingOrder_FromPR '', @PRID
GO
-- The lines of the quotations picked, at their quoted cost and VAT.
CREATE PROCEDURE PI_spPurchasingOrderDetail_PQ @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @Out nvarchar(50)
    SET @Out = CONVERT(nvarchar(50), NEWID())
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, ItemID, ColorID, ItemSize, StoreID, Factor, InvQty, VolQty, InvCost, VolCost,
        OrglAmtBefDisc, BaseAmtBefDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, Date1, Date2, Remarks, iRow)
    SELECT @Out, D.ItemID, D.ColorID, D.ItemSize, I.StoreID, I.Factor1, D.InvQty, D.InvQty * I.Factor1, D.InvCost, D.InvCost / I.Factor1,
        D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.VATID, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.BaseAmtVAT / Q.OrglRate, D.BaseAmtVAT,
        CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)), CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)), D.Remarks, D.iRow
    FROM PI_tblPurchasingQuotationDetail D INNER JOIN PI_tblPurchasingQuotation Q ON Q.MRowID = D.MRowID
        INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE Q.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    EXEC PI_spPurchasingDetail_Out @Out
END
GO
-- The lines of the parent order numbered @POID not yet split into child orders.
CREATE PROCEDURE PI_spPurchasingOrderDetail_POID @POID nvarchar(50)
AS
BEGIN
    DECLARE @Out nvarchar(50)
    SET @Out = CONVERT(nvarchar(50), NEWID())
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, POMRowID, PODRowID, ItemID, ColorID, ItemSize, StoreID, Factor, InvQty, VolQty, InvCost,
        VolCost, OrglAmtBefDisc, BaseAmtBefDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, ScopePer, Date1, Date2, Remarks,
        iRow, iLock)
    SELECT @Out, D.MRowID, D.RowID, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, D.Factor, D.InvQty - ISNULL(C.InvQty, 0),
        (D.InvQty - ISNULL(C.InvQty, 0)) * D.Factor, D.InvCost, D.VolCost, (D.InvQty - ISNULL(C.InvQty, 0)) * D.InvCost,
        (D.InvQty - ISNULL(C.InvQty, 0)) * D.InvCost * P.OrglRate, D.VATID, (D.InvQty - ISNULL(C.InvQty, 0)) * D.InvCost,
        (D.InvQty - ISNULL(C.InvQty, 0)) * D.InvCost * P.OrglRate, 0, 0, D.ScopePer, D.Date1, D.Date2, D.Remarks, D.iRow, 1
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID
        LEFT JOIN (SELECT PODRowID, SUM(InvQty) AS InvQty FROM PI_tblPurchasingOrderDetail GROUP BY PODRowID) C ON C.PODRowID = D.RowID
    WHERE P.DocumentID = @POID AND D.InvQty > ISNULL(C.InvQty, 0)
    EXEC PI_spPurchasingDetail_Out @Out
END
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_SO @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_Out @SessionID
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_PB @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_Out @SessionID
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_CFI @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_CFI @SessionID
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_Imp @OutputName nvarchar(100)
AS
    EXEC PI_spPurchasingDetail_Imp @OutputName, 'PO'
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_SOCalc @SOID nvarchar(50)
AS
    EXEC PI_spPurchasing_SOCalc @SOID, 'PO'
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_SMPCalc @SOID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50)
AS
    EXEC PI_spPurchasing_SMPCalc @SOID, @BranchID, @ObjectID, 'PO'
GO
-- The materials of the production plan numbered @PBID (of item @ItemID where one is given) still to order.
CREATE PROCEDURE PI_spPurchasingOrderDetail_PBCalc @PBID nvarchar(50), @ItemID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, CONVERT(nvarchar(50), '') AS SOMRowID, CONVERT(nvarchar(50), '') AS SODRowID, P.MRowID AS PBMRowID,
        M.RowID AS PBDRowID, M.MItemID, I.ItemName AS MItemName, ISNULL(M.MColorID, 'ZZZ') AS MColorID, M.MItemSize, I.StoreID,
        I.InVATID AS VATID, M.Date1, M.Date2, M.Factor, I.InvUMID, I.VolUMID, M.InvQty, M.InvQty - ISNULL(O.InvQty, 0) AS InvQtyRM,
        (M.InvQty - ISNULL(O.InvQty, 0)) * M.Factor AS VolQty
    FROM PM_tblProductionPlanM M INNER JOIN PM_tblProductionPlan P ON P.MRowID = M.MRowID
        INNER JOIN CF_tblItemList I ON I.ItemID = M.MItemID
        LEFT JOIN (SELECT PBDRowID, SUM(InvQty) AS InvQty FROM PI_tblPurchasingOrderDetail GROUP BY PBDRowID) O ON O.PBDRowID = M.RowID
    WHERE P.DocumentID = @PBID AND (ISNULL(@ItemID, '') = '' OR M.MItemID = @ItemID) AND M.InvQty > ISNULL(O.InvQty, 0)
    ORDER BY M.iRow
GO
-- Purchases (PI) and returns to the vendor (PT, @IsPT 1). A purchase is also the stock import of its lines (IV
-- II, SystemID PI) and the vendor's payable (DM_tblDebtList, DebtID its MRowID); a return is the stock export (IE,
-- SystemID PT) and lowers the payable. Lines taken from orders keep their item (iLock 1).
CREATE PROCEDURE PI_spPurchasingItemDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @PBMRowID nvarchar(50),
    @POMRowID nvarchar(50), @PODRowID nvarchar(50), @PIMReturnID nvarchar(50), @PIDReturnID nvarchar(50), @ItemID nvarchar(50),
    @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50), @LocationID nvarchar(50), @Factor decimal(28, 6), @InvQty decimal(28, 4),
    @VolQty decimal(28, 4), @PkgQty decimal(28, 4), @InvCost decimal(28, 4), @VolCost decimal(28, 4), @OrglAmtBefDisc decimal(28, 4),
    @BaseAmtBefDisc decimal(28, 4), @DiscPercent decimal(28, 4), @OrglAmtDisc decimal(28, 4), @BaseAmtDisc decimal(28, 4),
    @ExcisePercent decimal(28, 4), @ExciseOrglAmt decimal(28, 4), @ExciseBaseAmt decimal(28, 4), @ImpTaxPercent decimal(28, 4),
    @ImpTaxOrglAmt decimal(28, 4), @ImpTaxBaseAmt decimal(28, 4), @VATID nvarchar(50), @OrglAmtBefVAT decimal(28, 4),
    @BaseAmtBefVAT decimal(28, 4), @OrglAmtVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4), @InvAcctID nvarchar(50), @Remarks nvarchar(500),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, SOMRowID, PBMRowID, POMRowID, PODRowID, PIMReturnID, PIDReturnID, ItemID, ColorID,
        ItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc,
        BaseAmtDisc, ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID, OrglAmtBefVAT, BaseAmtBefVAT,
        OrglAmtVAT, BaseAmtVAT, InvAcctID, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @PBMRowID, @POMRowID, @PODRowID, @PIMReturnID, @PIDReturnID, @ItemID, @ColorID,
        @ItemSize, @StoreID, @LocationID, @Factor, @InvQty, @VolQty, @PkgQty, @InvCost, @VolCost, @OrglAmtBefDisc, @BaseAmtBefDisc, @DiscPercent,
        @OrglAmtDisc, @BaseAmtDisc, @ExcisePercent, @ExciseOrglAmt, @ExciseBaseAmt, @ImpTaxPercent, @ImpTaxOrglAmt, @ImpTaxBaseAmt, @VATID,
        @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT, @InvAcctID, @Remarks, @iRow)
GO
CREATE PROCEDURE PI_spPurchasingItem_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @DebtDate datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @BuymanID nvarchar(50), @PaymentID nvarchar(50), @ContractID nvarchar(50), @DebtAcctID nvarchar(50),
    @VATAcctID nvarchar(50), @TAXImpAcctID nvarchar(50), @VATImpAcctID nvarchar(50), @ExciseAcctID nvarchar(50), @JobID nvarchar(50),
    @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @InvForm nvarchar(50),
    @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvValue decimal(28, 4), @InvDate datetime, @InvName nvarchar(250),
    @InvAddress nvarchar(500), @TaxCode nvarchar(50), @InvBuyer nvarchar(250), @InvRemarks nvarchar(500), @InvMode nvarchar(50),
    @TransporterID nvarchar(50), @IRSMRowID nvarchar(50), @DevSINumber nvarchar(50), @DevSIDate datetime, @DevNationID nvarchar(50),
    @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250), @DevReceiver nvarchar(250), @DevTruck nvarchar(50),
    @DevDriver nvarchar(50), @iData tinyint, @iApp tinyint, @iStatus tinyint, @IsPT bit, @IsNoneVAT bit, @IsImport bit,
    @AutomaticText nvarchar(500), @SystemID nvarchar(50), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PI_tblPurchasingItem WHERE MRowID = @MRowID)
        INSERT INTO PI_tblPurchasingItem (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PI_tblPurchasingItem SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        DebtDate = @DebtDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, SystemID = @SystemID, MemoVN = @MemoVN,
        MemoEG = @MemoEG, ProfileID = @ProfileID, BranchID = @BranchID, ObjectID = @ObjectID, InvObjectID = @InvObjectID, BuymanID = @BuymanID,
        PaymentID = @PaymentID, ContractID = @ContractID, OrglID = @OrglID, OrglRate = @OrglRate, DebtAcctID = @DebtAcctID,
        VATAcctID = @VATAcctID, TAXImpAcctID = @TAXImpAcctID, VATImpAcctID = @VATImpAcctID, ExciseAcctID = @ExciseAcctID, JobID = @JobID,
        CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID,
        InvForm = @InvForm, InvCode = @InvCode, InvSeri = @InvSeri, InvNo = @InvNo, InvValue = @InvValue, InvDate = @InvDate, InvName = @InvName,
        InvAddress = @InvAddress, TaxCode = @TaxCode, InvBuyer = @InvBuyer, InvRemarks = @InvRemarks, InvMode = @InvMode,
        TransporterID = @TransporterID, IRSMRowID = @IRSMRowID, DevSINumber = @DevSINumber, DevSIDate = @DevSIDate, DevNationID = @DevNationID,
        DevName = @DevName, DevAddress = @DevAddress, DevShipper = @DevShipper, DevReceiver = @DevReceiver, DevTruck = @DevTruck,
        DevDriver = @DevDriver, AutomaticText = @AutomaticText, iData = @iData, iApp = @iApp, iStatus = @iStatus, IsPT = @IsPT,
        IsNoneVAT = @IsNoneVAT, IsImport = @IsImport
    WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingItemDetail WHERE MRowID = @MRowID
    INSERT INTO PI_tblPurchasingItemDetail (RowID, MRowID, SOMRowID, PBMRowID, POMRowID, PODRowID, PIMReturnID, PIDReturnID, POID, IRSMRowID,
        ItemID, ColorID, ItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc,
        DiscPercent, OrglAmtDisc, BaseAmtDisc, ExcisePercent, ExciseOrglAmt, ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID,
        OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, InvAcctID, Date2, Remarks, iRow, iLock)
    SELECT ISNULL(T.RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, T.SOMRowID, T.PBMRowID, T.POMRowID, T.PODRowID, T.PIMReturnID,
        T.PIDReturnID, O.DocumentID, @IRSMRowID, T.ItemID, T.ColorID, ISNULL(T.ItemSize, 0), T.StoreID, T.LocationID, ISNULL(T.Factor, 1),
        ISNULL(T.InvQty, 0), ISNULL(T.VolQty, 0), ISNULL(T.PkgQty, 0), ISNULL(T.InvCost, 0), ISNULL(T.VolCost, 0), ISNULL(T.OrglAmtBefDisc, 0),
        ISNULL(T.BaseAmtBefDisc, 0), ISNULL(T.DiscPercent, 0), ISNULL(T.OrglAmtDisc, 0), ISNULL(T.BaseAmtDisc, 0), ISNULL(T.ExcisePercent, 0),
        ISNULL(T.ExciseOrglAmt, 0), ISNULL(T.ExciseBaseAmt, 0), ISNULL(T.ImpTaxPercent, 0), ISNULL(T.ImpTaxOrglAmt, 0),
        ISNULL(T.ImpTaxBaseAmt, 0), T.VATID, ISNULL(T.OrglAmtBefVAT, 0), ISNULL(T.BaseAmtBefVAT, 0), ISNULL(T.OrglAmtVAT, 0),
        ISNULL(T.BaseAmtVAT, 0), ISNULL(T.OrglAmtBefVAT, 0) + ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtBefVAT, 0) + ISNULL(T.BaseAmtVAT, 0),
        T.InvAcctID, OD.Date2, T.Remarks, ISNULL(T.iRow, 0),
        CASE WHEN OD.RowID IS NOT NULL OR ISNULL(@IRSMRowID, '') <> '' THEN 1 ELSE 0 END
    FROM PI_tblPurchasingDetailTmp T LEFT JOIN PI_tblPurchasingOrderDetail OD ON OD.RowID = T.PODRowID
        LEFT JOIN PI_tblPurchasingOrder O ON O.MRowID = OD.MRowID
    WHERE T.SessionID = @SessionID AND ISNULL(T.ItemID, '') <> ''
    DELETE FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID
    UPDATE PI_tblPurchasingItem SET POID = (SELECT MIN(POID) FROM PI_tblPurchasingItemDetail WHERE MRowID = @MRowID) WHERE MRowID = @MRowID
    EXEC PI_spPurchasingItem_Post @MRowID
    EXEC PI_spPurchasing_Status
END
GO
-- The stock documents, journal entries and payables of the purchases and returns @MRowID (LIKE: GJ_frmRePost passes '%'
-- with the dates @Date1..@Date2), made anew from their saved lines; a deleted one's go.
CREATE PROCEDURE PI_spPurchasingItem_Post @MRowID nvarchar(50) = '%', @Date1 datetime = NULL, @Date2 datetime = NULL, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID INTO #P FROM PI_tblPurchasingItem
    WHERE MRowID LIKE @MRowID AND DocumentDate >= ISNULL(@Date1, '1900-01-01') AND DocumentDate < DATEADD(day, 1, ISNULL(@Date2, '9999-12-30'))
    INSERT INTO #P (MRowID) SELECT @MRowID WHERE NOT EXISTS (SELECT 1 FROM PI_tblPurchasingItem WHERE MRowID = @MRowID)
    DELETE FROM IV_tblIEInventoryDetail WHERE MRowID IN (SELECT MRowID FROM #P)
    DELETE FROM IV_tblIEInventory WHERE MRowID IN (SELECT MRowID FROM #P)
    DELETE FROM DM_tblDebtList WHERE DebtID IN (SELECT MRowID FROM #P)
    INSERT INTO IV_tblIEInventory (MRowID, StampID, IRSMRowID, DocumentID, DocumentDate, PeriodID, TransID, SystemID, MemoVN, MemoEG, OrglID,
        ObjectID, ProfileID, BranchID, TransporterID, DevName, DevAddress, DevShipper, DevReceiver, DevTruck, DevDriver, AutomaticText, iData,
        iApp, iStatus, IsFixedCost, CreatorID)
    SELECT MRowID, StampID, IRSMRowID, DocumentID, DocumentDate, PeriodID, CASE WHEN IsPT = 1 THEN 'IE' ELSE 'II' END,
        CASE WHEN IsPT = 1 THEN 'PT' ELSE 'PI' END, MemoVN, MemoEG, OrglID, ObjectID, ProfileID, BranchID, TransporterID, DevName, DevAddress,
        DevShipper, DevReceiver, DevTruck, DevDriver, AutomaticText, iData, iApp, iStatus, 1, CreatorID
    FROM PI_tblPurchasingItem WHERE MRowID IN (SELECT MRowID FROM #P)
    -- Its lines' colour ZZZ (none, as the item picker and the order give it) goes into stock as the stock screens keep it, empty.
    INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, SOMRowID, ItemID, ColorID, ItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty,
        InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, iRow)
    SELECT D.RowID, D.MRowID, D.SOMRowID, D.ItemID, CASE WHEN D.ColorID = 'ZZZ' THEN '' ELSE D.ColorID END, D.ItemSize, D.StoreID, D.LocationID,
        D.Factor, D.InvQty, D.VolQty, D.PkgQty,
        CASE WHEN D.InvQty = 0 THEN 0 ELSE D.BaseAmtBefVAT / D.InvQty END, CASE WHEN D.VolQty = 0 THEN 0 ELSE D.BaseAmtBefVAT / D.VolQty END,
        D.BaseAmtBefVAT, D.InvAcctID, P.DebtAcctID, P.JobID, P.CostID, P.ACode1ID, P.ACode2ID, P.ACode3ID, P.ACode4ID, P.ACode5ID, D.Remarks, D.iRow
    FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.MRowID
    WHERE D.MRowID IN (SELECT MRowID FROM #P)
    -- Its journal entry: a purchase debits stock and VAT against the vendor's debt (the purchase itself), a return the other way;
    -- one taken without its invoice (IsNoneVAT) leaves its VAT to the invoice (VP).
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #P)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #P)
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'PI') AS SystemID, ProfileID,
        InvObjectID AS ObjectID, OrglID, MemoVN, MemoEG, LEFT(AutomaticText, 50) AS AutomaticText, DebtDate AS DueDate, iData, iApp, iStatus,
        IsLocked, CreatorID
    INTO #H FROM PI_tblPurchasingItem WHERE MRowID IN (SELECT MRowID FROM #P)
    SELECT D.MRowID, D.RowID + '.1' AS RowID, D.InvAcctID AS Acct, P.IsPT, P.DebtAcctID, P.InvObjectID AS ObjectID, P.MRowID AS DebtID,
        D.BaseAmtBefVAT AS BaseAmt, D.OrglAmtBefVAT AS OrglAmt, P.OrglID, P.JobID, P.CostID, P.ACode1ID, P.ACode2ID, P.ACode3ID, P.ACode4ID,
        P.ACode5ID, D.Remarks, D.iRow
    INTO #E FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.MRowID WHERE D.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #E SELECT D.MRowID, D.RowID + '.2', P.VATAcctID, P.IsPT, P.DebtAcctID, P.InvObjectID, P.MRowID, D.BaseAmtVAT, D.OrglAmtVAT, P.OrglID,
        P.JobID, P.CostID, P.ACode1ID, P.ACode2ID, P.ACode3ID, P.ACode4ID, P.ACode5ID, D.Remarks, D.iRow
    FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.MRowID WHERE D.MRowID IN (SELECT MRowID FROM #H) AND P.IsNoneVAT = 0
    SELECT MRowID, RowID, CASE WHEN IsPT = 1 THEN DebtAcctID ELSE Acct END AS DrAcctID, CASE WHEN IsPT = 1 THEN Acct ELSE DebtAcctID END AS CrAcctID,
        ObjectID, DebtID, BaseAmt, OrglAmt, OrglID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, iRow
    INTO #L FROM #E WHERE ISNULL(Acct, '') <> '' AND ISNULL(DebtAcctID, '') <> ''
    EXEC GJ_spJournalEntry_Write
    -- The payable as the ledger's posting gives it: the purchase's debt, less what the vouchers naming it paid.
    SET @Date1 = ISNULL(@Date1, '1900-01-01')
    SET @Date2 = ISNULL(@Date2, '9999-12-30')
    EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
    EXEC PI_spPurchasingItem_Cost
END
GO
CREATE PROCEDURE PI_spPurchasingItem_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PI_tblPurchasingItemDetail WHERE MRowID = @MRowID
    DELETE FROM PI_tblPurchasingItem WHERE MRowID = @MRowID
    EXEC PI_spPurchasingItem_Post @MRowID
    EXEC PI_spPurchasing_Status
END
GO
-- Order lines still to receive, of the orders picked (AP_DocumentList under @SessionID) or numbered (or bar-coded)
-- @POID, the amounts in proportion to the quantity left.
CREATE PROCEDURE PI_spPurchasingItem_FromPO @SessionID nvarchar(50), @POID nvarchar(50)
AS
BEGIN
    DECLARE @Out nvarchar(50)
    SET @Out = CONVERT(nvarchar(50), NEWID())
    SELECT D.*, P.OrglRate, CASE WHEN D.InvQty = 0 THEN 0 ELSE (D.InvQty - ISNULL(R.InvQty, 0)) / D.InvQty END AS Ratio
    INTO #PO
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID
        LEFT JOIN (SELECT L.PODRowID, SUM(L.InvQty) AS InvQty FROM PI_tblPurchasingItemDetail L INNER JOIN PI_tblPurchasingItem G
            ON G.MRowID = L.MRowID WHERE G.IsPT = 0 GROUP BY L.PODRowID) R ON R.PODRowID = D.RowID
    WHERE (P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
        OR P.DocumentID = @POID OR P.Barcode = @POID) AND D.InvQty > ISNULL(R.InvQty, 0)
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, SOMRowID, PBMRowID, POMRowID, PODRowID, ItemID, ColorID, ItemSize, StoreID, Factor, InvQty,
        VolQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, ExcisePercent, ExciseOrglAmt,
        ExciseBaseAmt, ImpTaxPercent, ImpTaxOrglAmt, ImpTaxBaseAmt, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, Date1, Date2,
        Remarks, iRow, iLock)
    SELECT @Out, SOMRowID, PBMRowID, MRowID, RowID, ItemID, ColorID, ItemSize, StoreID, Factor, InvQty * Ratio, VolQty * Ratio, InvCost,
        VolCost, OrglAmtBefDisc * Ratio, BaseAmtBefDisc * Ratio, DiscPercent, OrglAmtDisc * Ratio, BaseAmtDisc * Ratio, ExcisePercent,
        ExciseOrglAmt * Ratio, ExciseBaseAmt * Ratio, ImpTaxPercent, ImpTaxOrglAmt * Ratio, ImpTaxBaseAmt * Ratio, VATID, OrglAmtBefVAT * Ratio,
        BaseAmtBefVAT * Ratio, OrglAmtVAT * Ratio, BaseAmtVAT * Ratio, Date1, Date2, Remarks, iRow, 1
    FROM #PO
    EXEC PI_spPurchasingDetail_Out @Out
END
GO
CREATE PROCEDURE PI_spPurchasingItemDetail_PO @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingItem_FromPO @SessionID, NULL
GO
CREATE PROCEDURE PI_spPurchasingItemDetail_POID @POID nvarchar(50)
AS
    EXEC PI_spPurchasingItem_FromPO '', @POID
GO
-- The lines of the vendor's stock import request numbered @IRID (IV_tblIERequired), at the cost of the order line they
-- come from where there is one.
CREATE PROCEDURE PI_spPurchasingItemDetail_IRID @TransID nvarchar(50), @IRID nvarchar(50), @ObjectID nvarchar(50)
AS
BEGIN
    DECLARE @Out nvarchar(50)
    SET @Out = CONVERT(nvarchar(50), NEWID())
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, IRSMRowID, SOMRowID, POMRowID, PODRowID, ItemID, ColorID, ItemSize, StoreID, Factor,
        InvQty, VolQty, InvCost, VolCost, OrglAmtBefDisc, BaseAmtBefDisc, OrglAmtBefVAT, BaseAmtBefVAT, VATID, Remarks, iRow, iLock)
    SELECT @Out, R.MRowID, D.SOMRowID, O.MRowID, O.RowID, D.ItemID, D.ColorID, CONVERT(int, ISNULL(D.ItemSize, '0')), D.StoreID, D.Factor,
        D.InvQty, D.VolQty, ISNULL(O.InvCost, 0), ISNULL(O.VolCost, 0), D.InvQty * ISNULL(O.InvCost, 0), D.InvQty * ISNULL(O.InvCost, 0) * ISNULL(P.OrglRate, 1),
        D.InvQty * ISNULL(O.InvCost, 0), D.InvQty * ISNULL(O.InvCost, 0) * ISNULL(P.OrglRate, 1), ISNULL(O.VATID, I.InVATID), D.Remarks, D.iRow, 1
    FROM IV_tblIERequiredDetail D INNER JOIN IV_tblIERequired R ON R.MRowID = D.MRowID
        LEFT JOIN PI_tblPurchasingOrderDetail O ON O.MRowID = D.POMRowID AND O.ItemID = D.ItemID
        LEFT JOIN PI_tblPurchasingOrder P ON P.MRowID = O.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE R.DocumentID = @IRID AND ISNULL(R.ObjectID, '') IN ('', ISNULL(@ObjectID, ''))
    EXEC PI_spPurchasingDetail_Out @Out
END
GO
CREATE PROCEDURE PI_spPurchasingItemDetail_CFI @SessionID nvarchar(50)
AS
    EXEC PI_spPurchasingDetail_CFI @SessionID
GO
CREATE PROCEDURE PI_spPurchasingItemDetail_Imp @OutputName nvarchar(100)
AS
    EXEC PI_spPurchasingDetail_Imp @OutputName, 'PI'
GO
-- The staged receipt lines (@SessionID) that, with the order's other receipts, pass the ordered quantity and its
-- tolerance (ScopePer %): InvQtyDiff is what is left, below zero.
CREATE PROCEDURE PI_spPurchasingItem_OverPO @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT O.DocumentID AS POID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty AS InvQtyPO, D.ScopePer,
        ISNULL(R.InvQty, 0) + T.InvQty AS InvQtyPI, D.InvQty * (1 + D.ScopePer / 100) - ISNULL(R.InvQty, 0) - T.InvQty AS InvQtyDiff
    FROM (SELECT PODRowID, SUM(InvQty) AS InvQty FROM PI_tblPurchasingDetailTmp WHERE SessionID = @SessionID GROUP BY PODRowID) T
        INNER JOIN PI_tblPurchasingOrderDetail D ON D.RowID = T.PODRowID INNER JOIN PI_tblPurchasingOrder O ON O.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN (SELECT L.PODRowID, SUM(L.InvQty) AS InvQty FROM PI_tblPurchasingItemDetail L INNER JOIN PI_tblPurchasingItem G
            ON G.MRowID = L.MRowID WHERE G.IsPT = 0 AND G.MRowID <> @MRowID GROUP BY L.PODRowID) R ON R.PODRowID = D.RowID
    WHERE ISNULL(R.InvQty, 0) + T.InvQty > D.InvQty * (1 + D.ScopePer / 100)
GO
-- Invoices received (VP) for purchases taken without one (IsNoneVAT): a purchase invoiced is marked IsHadVP.
CREATE PROCEDURE PI_spPurchasingInvoiceDetailTmp_Save @SRowID nvarchar(50), @PIMRowID nvarchar(50), @PIDRowID nvarchar(50),
    @ItemID nvarchar(50), @InvQty decimal(28, 4), @InvCost decimal(28, 4), @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4),
    @VATID nvarchar(50), @BaseAmtVAT decimal(28, 4), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, PIMRowID, PIDRowID, ItemID, InvQty, InvCost, OrglAmtBefDisc, BaseAmtBefDisc, VATID,
        BaseAmtVAT, iRow)
    VALUES (@SessionID, @SRowID, @PIMRowID, @PIDRowID, @ItemID, @InvQty, @InvCost, @OrglAmtBefDisc, @BaseAmtBefDisc, @VATID, @BaseAmtVAT, @iRow)
GO
CREATE PROCEDURE PI_spPurchasingInvoice_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @ObjectID nvarchar(50),
    @OrglID nvarchar(10), @OrglRate decimal(28, 4), @BranchID nvarchar(50), @MemoVN nvarchar(500), @TransID nvarchar(50),
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    EXEC PI_spPurchasingEntry_Save 'PI_tblPurchasingInvoice', 'PIMRowID, PIDRowID, ItemID, InvQty, InvCost, OrglAmtBefDisc, BaseAmtBefDisc, VATID, BaseAmtVAT',
        @MRowID, @DocumentID, @DocumentDate, @ObjectID, @OrglID, @OrglRate, @BranchID, @MemoVN, @TransID, @AutomaticText, @CreatorID, @SessionID
    UPDATE PI_tblPurchasingItem SET IsHadVP = CASE WHEN EXISTS (SELECT 1 FROM PI_tblPurchasingInvoiceDetail D
        WHERE D.PIMRowID = PI_tblPurchasingItem.MRowID) THEN 1 ELSE 0 END
END
GO
CREATE PROCEDURE PI_spPurchasingInvoice_Del @MRowID nvarchar(50)
AS
BEGIN
    EXEC PI_spPurchasingEntry_Del 'PI_tblPurchasingInvoice', @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE MRowID = @MRowID
    UPDATE PI_tblPurchasingItem SET IsHadVP = CASE WHEN EXISTS (SELECT 1 FROM PI_tblPurchasingInvoiceDetail D
        WHERE D.PIMRowID = PI_tblPurchasingItem.MRowID) THEN 1 ELSE 0 END
END
GO
-- The lines of the purchases picked (AP_DocumentList under @SessionID) as invoice lines.
CREATE PROCEDURE PI_spPurchasingInvoiceDetail_PI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.MRowID AS PIMRowID, D.RowID AS PIDRowID, D.ItemID, D.InvQty, D.InvCost,
        D.OrglAmtBefVAT AS OrglAmtBefDisc, D.BaseAmtBefVAT AS BaseAmtBefDisc, D.VATID, D.BaseAmtVAT, D.Remarks, D.iRow, I.ItemName, I.InvUMID,
        I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PI_tblPurchasingItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY D.MRowID, D.iRow
GO
-- Cost allocations (PA): an extra cost spread over the lines of purchases; it adds to the stock cost of those lines.
CREATE PROCEDURE PI_spPurchasingAlloDetailTmp_Save @SRowID nvarchar(50), @PIMRowID nvarchar(50), @PIDRowID nvarchar(50), @ItemID nvarchar(50),
    @InvQty decimal(28, 4), @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4), @VATID nvarchar(50), @BaseAmtVAT decimal(28, 4),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO PI_tblPurchasingDetailTmp (SessionID, RowID, PIMRowID, PIDRowID, ItemID, InvQty, OrglAmtBefDisc, BaseAmtBefDisc, VATID,
        BaseAmtVAT, iRow)
    VALUES (@SessionID, @SRowID, @PIMRowID, @PIDRowID, @ItemID, @InvQty, @OrglAmtBefDisc, @BaseAmtBefDisc, @VATID, @BaseAmtVAT, @iRow)
GO
-- The stock cost of the purchase lines: their amount before VAT and the costs allocated to them.
CREATE PROCEDURE PI_spPurchasingItem_Cost
AS
BEGIN
    UPDATE IV_tblIEInventoryDetail SET CostAmt = (SELECT L.BaseAmtBefVAT FROM PI_tblPurchasingItemDetail L WHERE L.RowID = IV_tblIEInventoryDetail.RowID)
        + ISNULL((SELECT SUM(A.BaseAmtBefDisc) FROM PI_tblPurchasingAlloDetail A WHERE A.PIDRowID = IV_tblIEInventoryDetail.RowID), 0)
    WHERE MRowID IN (SELECT MRowID FROM PI_tblPurchasingItem WHERE IsPT = 0)
    UPDATE IV_tblIEInventoryDetail SET InvCost = CASE WHEN InvQty = 0 THEN 0 ELSE CostAmt / InvQty END,
        VolCost = CASE WHEN VolQty = 0 THEN 0 ELSE CostAmt / VolQty END
    WHERE MRowID IN (SELECT MRowID FROM PI_tblPurchasingItem WHERE IsPT = 0)
END
GO
CREATE PROCEDURE PI_spPurchasingAllo_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @ObjectID nvarchar(50),
    @OrglID nvarchar(10), @OrglRate decimal(28, 4), @BranchID nvarchar(50), @MemoVN nvarchar(500), @TransID nvarchar(50),
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    EXEC PI_spPurchasingEntry_Save 'PI_tblPurchasingAllo', 'PIMRowID, PIDRowID, ItemID, InvQty, OrglAmtBefDisc, BaseAmtBefDisc, VATID, BaseAmtVAT',
        @MRowID, @DocumentID, @DocumentDate, @ObjectID, @OrglID, @OrglRate, @BranchID, @MemoVN, @TransID, @AutomaticText, @CreatorID, @SessionID
    EXEC PI_spPurchasingItem_Cost
END
GO
CREATE PROCEDURE PI_spPurchasingAllo_Del @MRowID nvarchar(50)
AS
BEGIN
    EXEC PI_spPurchasingEntry_Del 'PI_tblPurchasingAllo', @MRowID
    EXEC PI_spPurchasingItem_Cost
END
GO
-- @BaseAmtBefVAT spread over the lines of the purchases picked (AP_DocumentList under @SessionID) by quantity (@iAllo
-- 1), converted quantity (2) or value (3), with its VAT at @VATID's rate; InvCost is a line's share a unit, which the
-- screen multiplies back.
CREATE PROCEDURE PI_spPurchasingAlloDetail_PI @SessionID nvarchar(50), @BaseAmtBefVAT decimal(28, 4), @VATID nvarchar(50), @iAllo tinyint
AS
BEGIN
    SELECT D.*, CASE @iAllo WHEN 1 THEN D.InvQty WHEN 2 THEN D.VolQty ELSE D.BaseAmtBefVAT END AS Basis
    INTO #L FROM PI_tblPurchasingItemDetail D
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    DECLARE @Total decimal(28, 4), @VATPer decimal(28, 4)
    SELECT @Total = SUM(Basis) FROM #L
    SELECT @VATPer = VATPer FROM CF_tblVATList WHERE VATID = @VATID
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, L.MRowID AS PIMRowID, L.RowID AS PIDRowID, L.ItemID, L.InvQty,
        CASE WHEN ISNULL(@Total, 0) = 0 OR L.InvQty = 0 THEN 0 ELSE @BaseAmtBefVAT * L.Basis / @Total / L.InvQty END AS InvCost,
        CASE WHEN ISNULL(@Total, 0) = 0 THEN 0 ELSE @BaseAmtBefVAT * L.Basis / @Total END AS OrglAmtBefDisc,
        CASE WHEN ISNULL(@Total, 0) = 0 THEN 0 ELSE @BaseAmtBefVAT * L.Basis / @Total END AS BaseAmtBefDisc, @VATID AS VATID,
        CASE WHEN ISNULL(@Total, 0) = 0 THEN 0 ELSE @BaseAmtBefVAT * L.Basis / @Total * ISNULL(@VATPer, 0) / 100 END AS BaseAmtVAT,
        L.Remarks, L.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM #L L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    ORDER BY L.MRowID, L.iRow
END
GO
-- Payments (PV) and payment requests (DP) made from a purchasing document: one line on the purchase's payable
-- (@DebtID) or, for an advance, on the order (@RefID). The amount still open is the document's total less the lines
-- already made for it.
CREATE PROCEDURE PI_spPurchasingCB_Save @TransID nvarchar(50), @SrcID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50),
    @OffAcctID nvarchar(50), @DebtID nvarchar(50), @RefID nvarchar(50), @DocumentDate datetime, @CashAcctID nvarchar(50), @MemoVN nvarchar(500),
    @Amount decimal(28, 4), @iData tinyint, @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @MRowID nvarchar(50), @DocumentID nvarchar(50), @OrglID nvarchar(10), @SessionID nvarchar(50)
    SET @MRowID = CONVERT(nvarchar(50), NEWID())
    SET @SessionID = CONVERT(nvarchar(50), NEWID())
    SELECT @OrglID = BaseID FROM AP_tblSetup WHERE IsActive = 1
    SET @DocumentID = @TransID + '-' + @SrcID + '-' + CONVERT(nvarchar(10), 1
        + (SELECT COUNT(*) FROM CB_tblPRVoucherDetail WHERE (@DebtID <> '' AND DebtID = @DebtID) OR (@DebtID = '' AND RefID = @RefID))
        + (SELECT COUNT(*) FROM CB_tblPRRequestDetail WHERE (@DebtID <> '' AND DebtID = @DebtID) OR (@DebtID = '' AND RefID = @RefID)))
    -- Through the cash part's own saves, which post the voucher and leave the debt's balance as the ledger gives it.
    IF @TransID = 'DP'
    BEGIN
        EXEC CB_spPRRequestDetailTmp_Save '', @DebtID, @OrglID, 1, '', @Amount, @Amount, 0, 0, '', '', '', '', '', '', '', '', '', NULL, '', '', '',
            '', '', 0, @MemoVN, 1, @SessionID
        EXEC CB_spPRRequest_Save @MRowID, @DocumentID, @DocumentDate, @DocumentDate, @MemoVN, '', @OrglID, 1, @ObjectID, '', @BranchID, @TransID,
            '', '', @Amount, @Amount, '', 2, 0, '', @CreatorID, 2, @SessionID
        UPDATE CB_tblPRRequestDetail SET RefID = @RefID WHERE MRowID = @MRowID AND @RefID <> ''
    END
    ELSE
    BEGIN
        EXEC CB_spPRVoucherDetailTmp_Save '', '', '', @OffAcctID, @ObjectID, @DebtID, @OrglID, 1, '', '', @Amount, @Amount, 0, 0, @Amount, @Amount,
            '', '', '', '', '', '', '', '', '', '', '', NULL, '', '', '', '', '', 0, @MemoVN, 1, @SessionID
        EXEC CB_spPRVoucher_Save @MRowID, @DocumentID, @DocumentDate, @MemoVN, '', @OrglID, 1, @ObjectID, '', @BranchID, @TransID, @CashAcctID, '',
            '', @Amount, @Amount, '1', '', '', '', @iData, 2, 0, '', @CreatorID, 2, @SessionID
        UPDATE CB_tblPRVoucherDetail SET RefID = @RefID WHERE MRowID = @MRowID AND @RefID <> ''
    END
END
GO
CREATE PROCEDURE PI_spPurchasingItemCB_Load @MRowID nvarchar(50)
AS
    SELECT P.DocumentID, O.ObjectName, P.MemoVN, ISNULL((SELECT SUM(BaseAmtAftVAT) FROM PI_tblPurchasingItemDetail WHERE MRowID = P.MRowID), 0)
        - ISNULL((SELECT SUM(BaseAmt) FROM CB_tblPRVoucherDetail WHERE DebtID = P.MRowID), 0) AS Amount
    FROM PI_tblPurchasingItem P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.InvObjectID
    WHERE P.MRowID = @MRowID
GO
CREATE PROCEDURE PI_spPurchasingItemCB_Save @MRowID nvarchar(50), @TransID nvarchar(50), @DocumentDate datetime, @CashAcctID nvarchar(50),
    @MemoVN nvarchar(500), @Amount decimal(28, 4), @iData tinyint, @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @SrcID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50), @OffAcctID nvarchar(50)
    SELECT @SrcID = DocumentID, @BranchID = BranchID, @ObjectID = InvObjectID, @OffAcctID = DebtAcctID FROM PI_tblPurchasingItem WHERE MRowID = @MRowID
    EXEC PI_spPurchasingCB_Save 'PV', @SrcID, @BranchID, @ObjectID, @OffAcctID, @MRowID, '', @DocumentDate, @CashAcctID, @MemoVN, @Amount,
        @iData, @CreatorID
END
GO
CREATE PROCEDURE PI_spPurchasingItemDP_Load @MRowID nvarchar(50)
AS
    SELECT P.DocumentID, O.ObjectName, P.MemoVN, ISNULL((SELECT SUM(BaseAmtAftVAT) FROM PI_tblPurchasingItemDetail WHERE MRowID = P.MRowID), 0)
        - ISNULL((SELECT SUM(BaseAmt) FROM CB_tblPRRequestDetail WHERE DebtID = P.MRowID), 0) AS Amount
    FROM PI_tblPurchasingItem P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.InvObjectID
    WHERE P.MRowID = @MRowID
GO
CREATE PROCEDURE PI_spPurchasingItemDP_Save @MRowID nvarchar(50), @TransID nvarchar(50), @DocumentDate datetime, @CashAcctID nvarchar(50),
    @MemoVN nvarchar(500), @Amount decimal(28, 4), @iData tinyint, @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @SrcID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50), @OffAcctID nvarchar(50)
    SELECT @SrcID = DocumentID, @BranchID = BranchID, @ObjectID = InvObjectID, @OffAcctID = DebtAcctID FROM PI_tblPurchasingItem WHERE MRowID = @MRowID
    EXEC PI_spPurchasingCB_Save 'DP', @SrcID, @BranchID, @ObjectID, @OffAcctID, @MRowID, '', @DocumentDate, '', @MemoVN, @Amount,
        @iData, @CreatorID
END
GO
-- Advances paid on an order (RefID the order).
CREATE PROCEDURE PI_spPurchasingOrderCB_Load @MRowID nvarchar(50)
AS
    SELECT P.DocumentID, O.ObjectName, P.MemoVN, ISNULL((SELECT SUM(BaseAmtAftVAT) FROM PI_tblPurchasingOrderDetail WHERE MRowID = P.MRowID), 0)
        - ISNULL((SELECT SUM(BaseAmt) FROM CB_tblPRVoucherDetail WHERE RefID = P.MRowID), 0) AS Amount
    FROM PI_tblPurchasingOrder P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.VenObjectID
    WHERE P.MRowID = @MRowID
GO
CREATE PROCEDURE PI_spPurchasingOrderCB_Save @MRowID nvarchar(50), @TransID nvarchar(50), @DocumentDate datetime, @CashAcctID nvarchar(50),
    @MemoVN nvarchar(500), @Amount decimal(28, 4), @iData tinyint, @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @SrcID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50), @OffAcctID nvarchar(50)
    SELECT @SrcID = P.DocumentID, @BranchID = P.BranchID, @ObjectID = P.VenObjectID, @OffAcctID = O.DebtPayAcctID
    FROM PI_tblPurchasingOrder P LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.VenObjectID WHERE P.MRowID = @MRowID
    EXEC PI_spPurchasingCB_Save 'PV', @SrcID, @BranchID, @ObjectID, @OffAcctID, '', @MRowID, @DocumentDate, @CashAcctID, @MemoVN, @Amount,
        @iData, @CreatorID
END
GO
-- The receipt schedule of an order line (PIS1).
CREATE PROCEDURE PI_spSchedulePI_Save @RowID nvarchar(50), @Date1 datetime, @Date2 datetime
AS
    UPDATE PI_tblPurchasingOrderDetail SET Date1 = @Date1, Date2 = @Date2 WHERE RowID = @RowID
GO

------------------------------------------------------------------------------------------------------------------------
-- Reports: each fills #rpt from the saved documents and hands it to PI_spReportOut, which keeps it as the workstation's
-- scratch table z<OutputName><TempName> that the screen then reads. Branches, item groups, stores and accounts come
-- in as the session's picks (@SessionID); @ObjectID, @ItemID, @BuymanID and @CreatorID are LIKE patterns ('%': all);
-- @iData 2 keeps the financial book (documents of iData 1 and 2).
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE PI_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100)
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM #rpt')
END
GO
-- Purchase and return lines (iSign -1 for a return) with the vendor, item and document.
CREATE VIEW PI_vwPurchasingLine
AS
    SELECT P.MRowID, P.DocumentID, P.DocumentDate, P.TransID, P.BranchID, P.ObjectID, O.ObjectName, P.BuymanID, P.CreatorID, P.OrglID,
        P.OrglRate, P.InvSeri, P.InvNo, P.MemoVN, P.iData, P.IsPT, CASE WHEN P.IsPT = 1 THEN -1 ELSE 1 END AS iSign, D.RowID, D.POID,
        D.PIMReturnID, D.ItemID, I.ItemName, I.ItemGrpID, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvAcctID, D.InvQty, D.VolQty, D.InvCost,
        D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.BaseAmtDisc, D.ExciseBaseAmt, D.ImpTaxBaseAmt, D.OrglAmtBefVAT, D.BaseAmtBefVAT, D.BaseAmtVAT,
        D.BaseAmtAftVAT
    FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
GO
CREATE FUNCTION PI_ftPurchasingLine (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @ObjectID nvarchar(50),
    @ItemID nvarchar(50), @BuymanID nvarchar(50), @CreatorID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT L.* FROM PI_vwPurchasingLine L
    WHERE L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND L.DocumentDate >= @Date1 AND L.DocumentDate < DATEADD(day, 1, @Date2) AND (ISNULL(@iData, 1) <> 2 OR L.iData > 0)
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%')
        AND ISNULL(L.BuymanID, '') LIKE ISNULL(@BuymanID, '%') AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID') OR ISNULL(L.ItemGrpID, '') = ''
            OR L.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
)
GO
-- PIY11: the purchases and returns of the period, one row a document.
CREATE PROCEDURE PI_rptPurchasingJournal @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.TransID, L.InvSeri, L.InvNo, L.ObjectID, L.ObjectName, L.BuymanID, L.MemoVN,
        SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmtBefVAT, SUM(L.iSign * L.BaseAmtVAT) AS BaseAmtVAT, SUM(L.iSign * L.BaseAmtAftVAT) AS BaseAmtAftVAT
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @BuymanID, @CreatorID) L
    GROUP BY L.DocumentDate, L.DocumentID, L.TransID, L.InvSeri, L.InvNo, L.ObjectID, L.ObjectName, L.BuymanID, L.MemoVN
    ORDER BY L.DocumentDate, L.DocumentID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingJournal'
END
GO
-- PIY12: the purchase lines of the period, of the stores and stock accounts picked.
CREATE PROCEDURE PI_rptPurchasingDetail @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.InvNo, L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, L.ColorID, L.ItemSize, L.StoreID,
        L.InvAcctID, L.InvQty, L.InvCost, L.BaseAmtBefDisc, L.BaseAmtDisc, L.BaseAmtBefVAT, L.BaseAmtVAT, L.BaseAmtAftVAT
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, '%', '%') L
    WHERE L.IsPT = 0
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID')
            OR L.StoreID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'StoreID'))
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID') OR ISNULL(L.InvAcctID, '') = ''
            OR L.InvAcctID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID'))
    ORDER BY L.DocumentDate, L.DocumentID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingDetail'
END
GO
-- PIY13: by item, what was bought, what was returned and the net.
CREATE PROCEDURE PI_rptPurchasingSum @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, SUM(CASE WHEN L.IsPT = 0 THEN L.InvQty ELSE 0 END) AS InvQtyPI,
        SUM(CASE WHEN L.IsPT = 0 THEN L.BaseAmtBefVAT ELSE 0 END) AS BaseAmtPI, SUM(CASE WHEN L.IsPT = 1 THEN L.InvQty ELSE 0 END) AS InvQtyPT,
        SUM(CASE WHEN L.IsPT = 1 THEN L.BaseAmtBefVAT ELSE 0 END) AS BaseAmtPT, SUM(L.iSign * L.InvQty) AS InvQty,
        SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmtBefVAT, SUM(L.iSign * L.BaseAmtVAT) AS BaseAmtVAT, SUM(L.iSign * L.BaseAmtAftVAT) AS BaseAmtAftVAT
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, '%', '%') L
    GROUP BY L.ItemID, L.ItemName, L.InvUMID
    ORDER BY L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingSum'
END
GO
-- PIY14: the return lines of the period with the purchase they return.
CREATE PROCEDURE PI_rptPurchasingReturn @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.ObjectID, L.ObjectName, R.DocumentID AS PIID, L.ItemID, L.ItemName, L.InvUMID, L.StoreID, L.InvQty,
        L.InvCost, L.BaseAmtBefVAT, L.BaseAmtVAT, L.BaseAmtAftVAT
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, '%', '%') L
        LEFT JOIN PI_tblPurchasingItem R ON R.MRowID = L.PIMReturnID
    WHERE L.IsPT = 1
    ORDER BY L.DocumentDate, L.DocumentID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingReturn'
END
GO
-- PIY15: the last purchase of each item from each vendor up to @Date2, however long before.
CREATE PROCEDURE PI_rptPurchasingNearest @SessionID nvarchar(50), @Date1 datetime = NULL, @Date2 datetime = NULL, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT ItemID, ItemName, InvUMID, ObjectID, ObjectName, DocumentDate, DocumentID, OrglID, InvQty, InvCost
    INTO #rpt
    FROM (SELECT L.*, ROW_NUMBER() OVER (PARTITION BY L.ItemID, L.ObjectID ORDER BY L.DocumentDate DESC, L.DocumentID DESC) AS iLast
        FROM PI_ftPurchasingLine(@SessionID, '19000101', ISNULL(@Date2, '99991230'), @iData, @ObjectID, @ItemID, '%', '%') L WHERE L.IsPT = 0) A
    WHERE iLast = 1
    ORDER BY ItemID, ObjectID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingNearest'
END
GO
-- PIY16: by item, the net quantity and amount bought, their average cost and the lowest and highest cost paid.
CREATE PROCEDURE PI_rptPurchasingAVG @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, SUM(L.iSign * L.InvQty) AS InvQty, SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmt,
        CASE WHEN SUM(L.iSign * L.InvQty) = 0 THEN 0 ELSE SUM(L.iSign * L.BaseAmtBefVAT) / SUM(L.iSign * L.InvQty) END AS InvCost,
        MIN(CASE WHEN L.IsPT = 0 THEN L.InvCost END) AS InvCostMin, MAX(CASE WHEN L.IsPT = 0 THEN L.InvCost END) AS InvCostMax
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, '%', '%') L
    GROUP BY L.ItemID, L.ItemName, L.InvUMID
    ORDER BY L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingAVG'
END
GO
-- PIY17: the vendors' price lists (BPM) dated in the period.
CREATE PROCEDURE PI_rptPurchasingPrice @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentDate, P.DocumentID, P.ObjectID, O.ObjectName, P.OrglID, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize,
        D.InvQty, D.InvCost, D.VolCost, D.IsVolPrice
    INTO #rpt
    FROM PI_tblPurchasingPriceDetail D INNER JOIN PI_tblPurchasingPrice P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND P.DocumentDate >= @Date1 AND P.DocumentDate < DATEADD(day, 1, @Date2)
        AND ISNULL(P.ObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(D.ItemID, '') LIKE ISNULL(@ItemID, '%')
    ORDER BY D.ItemID, P.ObjectID, P.DocumentDate, D.InvQty
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingPrice'
END
GO
-- PIY48: net purchases by item and the lots their imports were confirmed with (IV_tblIEConfirmDetail, IVRowID).
CREATE PROCEDURE PI_rptPurchasingAnalysisIM @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, ISNULL(C.LotID, '') AS LotID, ISNULL(C.ItemLot, '') AS ItemLot,
        SUM(L.iSign * ISNULL(C.InvQty, L.InvQty)) AS InvQty,
        SUM(L.iSign * CASE WHEN C.InvQty IS NULL OR L.InvQty = 0 THEN L.BaseAmtBefVAT ELSE L.BaseAmtBefVAT * C.InvQty / L.InvQty END) AS BaseAmt
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @BuymanID, '%') L
        LEFT JOIN IV_tblIEConfirmDetail C ON C.IVRowID = L.RowID
    GROUP BY L.ItemID, L.ItemName, L.InvUMID, ISNULL(C.LotID, ''), ISNULL(C.ItemLot, '')
    ORDER BY L.ItemID, 4
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingAnalysisIM'
END
GO
-- PIY49: net purchases by vendor and item.
CREATE PROCEDURE PI_rptPurchasingAnalysis @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, SUM(L.iSign * L.InvQty) AS InvQty,
        SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmtBefVAT, SUM(L.iSign * L.BaseAmtVAT) AS BaseAmtVAT, SUM(L.iSign * L.BaseAmtAftVAT) AS BaseAmtAftVAT
    INTO #rpt
    FROM PI_ftPurchasingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @BuymanID, '%') L
    GROUP BY L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID
    ORDER BY L.ObjectID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingAnalysis'
END
GO
-- Order lines with what was received of them (returns aside) and what is left.
CREATE VIEW PI_vwPurchasingOrderLine
AS
    SELECT P.MRowID, P.DocumentID, P.DocumentDate, P.BranchID, P.VenObjectID AS ObjectID, O.ObjectName, P.BuymanID, P.CreatorID, P.PRID,
        P.iStatus, P.IsClosed, D.RowID, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.Date1, D.Date2, D.InvCost,
        D.InvQty, ISNULL(R.InvQty, 0) AS InvQtyPI, D.InvQty - ISNULL(R.InvQty, 0) AS InvQtyRM, D.BaseAmtAftVAT
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.VenObjectID
        LEFT JOIN (SELECT L.PODRowID, SUM(L.InvQty) AS InvQty FROM PI_tblPurchasingItemDetail L INNER JOIN PI_tblPurchasingItem G
            ON G.MRowID = L.MRowID WHERE G.IsPT = 0 GROUP BY L.PODRowID) R ON R.PODRowID = D.RowID
GO
-- PIY52 and the order's context menu (POS): the state of each order line. @iOption 1: orders of the period, 2: those
-- not closed, 3: those received in part, 4: those closed, of the period; 9: the order numbered @POID.
CREATE PROCEDURE PI_rptPurchasingOrderPOS @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @POID nvarchar(50) = '',
    @ObjectID nvarchar(50) = '%', @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.ObjectID, L.ObjectName, L.BuymanID, L.ItemID, L.ItemName, L.InvUMID, L.Date1, L.Date2, L.InvQty,
        L.InvQtyPI, L.InvQtyRM, L.iStatus, L.IsClosed
    INTO #rpt
    FROM PI_vwPurchasingOrderLine L
    WHERE (@iOption = 9 AND L.DocumentID = @POID) OR (@iOption <> 9
        AND (L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID'))
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.BuymanID, '') LIKE ISNULL(@BuymanID, '%')
        AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%')
        AND (@iOption IN (2, 3) OR (L.DocumentDate >= @Date1 AND L.DocumentDate < DATEADD(day, 1, @Date2)))
        AND (@iOption <> 2 OR L.IsClosed = 0) AND (@iOption <> 3 OR L.iStatus = 1) AND (@iOption <> 4 OR L.IsClosed = 1))
    ORDER BY L.DocumentDate, L.DocumentID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingOrderPOS'
END
GO
-- The order's context menu (POI): the receipts of the order numbered @POID.
CREATE PROCEDURE PI_rptPurchasingOrderPOI @POID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.POID, L.DocumentDate, L.DocumentID, L.TransID, L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, L.StoreID,
        L.iSign * L.InvQty AS InvQty, L.InvCost, L.iSign * L.BaseAmtAftVAT AS BaseAmtAftVAT
    INTO #rpt
    FROM PI_vwPurchasingLine L
    WHERE L.POID = @POID
    ORDER BY L.DocumentDate, L.DocumentID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingOrderPOI'
END
GO
-- The open order lines not fully received, of the session's branches and the vendor, buyer and creator asked.
CREATE FUNCTION PI_ftPurchasingOrderOpen (@SessionID nvarchar(50), @ObjectID nvarchar(50), @BuymanID nvarchar(50), @CreatorID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT L.* FROM PI_vwPurchasingOrderLine L
    WHERE L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID') AND L.IsClosed = 0
        AND L.InvQtyRM > 0 AND ISNULL(L.ObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.BuymanID, '') LIKE ISNULL(@BuymanID, '%')
        AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%')
)
GO
-- PIY53: open order lines whose receipt schedule (Date1 to Date2) falls in the period.
CREATE PROCEDURE PI_rptPurchasingOrderInDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, L.Date1, L.Date2, L.InvQty, L.InvQtyPI,
        L.InvQtyRM
    INTO #rpt
    FROM PI_ftPurchasingOrderOpen(@SessionID, @ObjectID, @BuymanID, @CreatorID) L
    WHERE ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%') AND L.Date2 >= @Date1 AND L.Date1 < DATEADD(day, 1, @Date2)
    ORDER BY L.Date2, L.DocumentID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingOrderInDue'
END
GO
-- PIY54: open order lines whose schedule ended before @Date2, with the days overdue.
CREATE PROCEDURE PI_rptPurchasingOrderOverDue @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, L.Date1, L.Date2, L.InvQty, L.InvQtyPI,
        L.InvQtyRM, DATEDIFF(day, L.Date2, @Date2) AS iOverDay
    INTO #rpt
    FROM PI_ftPurchasingOrderOpen(@SessionID, @ObjectID, @BuymanID, @CreatorID) L
    WHERE ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%') AND L.Date2 < @Date2
    ORDER BY L.Date2, L.DocumentID, L.ItemID
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingOrderOverDue'
END
GO
-- PIY60: what the open orders are still to bring, by item and the day their schedule ends, in the period.
CREATE PROCEDURE PI_rptPurchasingOrderPlan @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @BuymanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, L.Date2, SUM(L.InvQtyRM) AS InvQtyRM, SUM(L.InvQtyRM * L.InvCost) AS OrglAmt
    INTO #rpt
    FROM PI_ftPurchasingOrderOpen(@SessionID, @ObjectID, @BuymanID, '%') L
    WHERE ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%') AND L.Date2 >= @Date1 AND L.Date2 < DATEADD(day, 1, @Date2)
    GROUP BY L.ItemID, L.ItemName, L.InvUMID, L.Date2
    ORDER BY L.ItemID, L.Date2
    EXEC PI_spReportOut @OutputName, '_PI_tmpPurchasingOrderPlan'
END
GO
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post) of the purchase invoices (VP) dated @Date1..@Date2 (MRowID LIKE
-- @MRowID): the VAT of the receipts they bill, to those receipts' VAT and debt accounts. Through GJ_spJournalEntry_Write.
CREATE PROCEDURE PI_spPurchasingInvoice_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'PI') AS SystemID, CONVERT(nvarchar(50), NULL) AS ProfileID, ObjectID,
        OrglID, MemoVN, CONVERT(nvarchar(500), NULL) AS MemoEG, AutomaticText, CONVERT(datetime, NULL) AS DueDate, CONVERT(tinyint, 1) AS iData, iApp, CONVERT(tinyint, 0) AS iStatus, IsLocked, CreatorID
    INTO #H FROM PI_tblPurchasingInvoice
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID, P.VATAcctID AS DrAcctID, P.DebtAcctID AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        D.BaseAmtVAT AS BaseAmt, CASE WHEN V.OrglRate = 0 THEN D.BaseAmtVAT ELSE D.BaseAmtVAT / V.OrglRate END AS OrglAmt, V.OrglID, P.JobID,
        P.CostID, P.ACode1ID, P.ACode2ID, P.ACode3ID, P.ACode4ID, P.ACode5ID, D.Remarks, D.iRow
    INTO #L FROM PI_tblPurchasingInvoice V INNER JOIN PI_tblPurchasingInvoiceDetail D ON D.MRowID = V.MRowID
        INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.PIMRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
-- The purchase order lines bought for a sales order (032 SO_ContextMenu SPO): lines or orders naming it.
CREATE PROCEDURE PI_rptPurchasingOrderSPO @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, P.DocumentID AS POID, P.DocumentDate AS PODate, P.VenObjectID, O.ObjectName, D.ItemID, I.ItemName, I.InvUMID,
        D.InvQty, D.InvCost, D.BaseAmtAftVAT, D.Date1, D.Date2
    INTO #rpt
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID
        INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.SOMRowID OR S.DocumentID = P.SOID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.VenObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.DocumentID = @SOID ORDER BY P.DocumentDate, D.iRow
    EXEC SI_spReportOut @OutputName, '_PI_tmpPurchasingOrderSPO'
END
GO
