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
-- header, by its screen's clauses). Lines come back with the item's name, units and switches.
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
    SET @SQL = 'SELECT P.* FROM PI_tblPurchasingRequest P' + dbo.AP_fWhere(@Where1, @Where2,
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
    ItemSize nvarchar(50) NULL,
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
    SET @SQL = 'SELECT P.* FROM PI_tblPurchasingQuotation P' + dbo.AP_fWhere(@Where1, @Where2,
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
    ItemSize nvarchar(50) NULL,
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
    SET @SQL = 'SELECT P.* FROM PI_tblPurchasingOrder P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingOrderDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.IsDimension, C.Acreage FROM PI_tblPurchasingOrderDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    ItemSize nvarchar(50) NULL,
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
    SET @SQL = 'SELECT G.* FROM PI_tblPurchasingItem G INNER JOIN PI_tblPurchasingItem P ON P.MRowID = G.MRowID' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PI_spPurchasingItemDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.PkgUMID, I.IsDimension, C.Acreage FROM PI_tblPurchasingItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblItemColorList C ON C.ColorID = D.ColorID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PI_tblPurchasingAlloDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    ItemSize nvarchar(50) NULL,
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
