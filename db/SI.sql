-- SI: sales (032): the setup Libs JS_SISetup reads, quotations, orders, deliveries, returns, invoices, packing lists,
-- prices, discounts, plans and schedules.

-- iDebtLimit: the debt limit (millions); iDebtOverDue: the days a debt may be overdue. InvForm/InvCode/InvSeri: the
-- invoice form, its code and series (EX: for export).
CREATE TABLE SI_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsSQAutoClose bit NOT NULL DEFAULT 1,
    IsSOAutoClose bit NOT NULL DEFAULT 1,
    iDenyEarlyDay int NOT NULL DEFAULT 0,
    iDenyOverDay int NOT NULL DEFAULT 0,
    iDebtLimit tinyint NOT NULL DEFAULT 0,
    iDebtOverDue tinyint NOT NULL DEFAULT 0,
    IsDenySIOverSO bit NOT NULL DEFAULT 0,
    IsColorSO bit NOT NULL DEFAULT 0,
    IsPriceMatrixSO bit NOT NULL DEFAULT 0,
    IsPriceMatrixSI bit NOT NULL DEFAULT 0,
    IsDiscMatrixSO bit NOT NULL DEFAULT 0,
    IsDiscMatrixSI bit NOT NULL DEFAULT 0,
    IsLockedPrice bit NOT NULL DEFAULT 0,
    IsLockedDisc bit NOT NULL DEFAULT 0,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvFormEX nvarchar(50) NULL,
    InvCodeEX nvarchar(50) NULL,
    InvSeriEX nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE SI_spSetup_Save @IsSQAutoClose bit, @IsSOAutoClose bit, @iDenyEarlyDay int, @iDenyOverDay int, @iDebtLimit tinyint,
    @iDebtOverDue tinyint, @IsDenySIOverSO bit, @IsColorSO bit, @IsPriceMatrixSO bit, @IsPriceMatrixSI bit, @IsDiscMatrixSO bit,
    @IsDiscMatrixSI bit, @IsLockedPrice bit, @IsLockedDisc bit, @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50),
    @InvFormEX nvarchar(50), @InvCodeEX nvarchar(50), @InvSeriEX nvarchar(50), @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSetup WHERE IsActive = 1) INSERT INTO SI_tblSetup (IsActive) VALUES (1)
    UPDATE SI_tblSetup SET IsSQAutoClose = @IsSQAutoClose, IsSOAutoClose = @IsSOAutoClose, iDenyEarlyDay = @iDenyEarlyDay,
        iDenyOverDay = @iDenyOverDay, iDebtLimit = @iDebtLimit, iDebtOverDue = @iDebtOverDue, IsDenySIOverSO = @IsDenySIOverSO,
        IsColorSO = @IsColorSO, IsPriceMatrixSO = @IsPriceMatrixSO, IsPriceMatrixSI = @IsPriceMatrixSI, IsDiscMatrixSO = @IsDiscMatrixSO,
        IsDiscMatrixSI = @IsDiscMatrixSI, IsLockedPrice = @IsLockedPrice, IsLockedDisc = @IsLockedDisc, InvForm = @InvForm,
        InvCode = @InvCode, InvSeri = @InvSeri, InvFormEX = @InvFormEX, InvCodeEX = @InvCodeEX, InvSeriEX = @InvSeriEX, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO

-- Sales documents keep their header and lines in one table each; the Find procedures list those of the session's
-- branches. Where a screen's clauses name both G (the journal header) and S (the sales columns), both aliases name
-- the same document row. Lines come back with the item's name, units and switches.
-- Quotations (SQ).
CREATE TABLE SI_tblSellingQuotation (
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
    ObjectID nvarchar(50) NULL,
    SalesmanID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    DevNationID nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevPayment nvarchar(50) NULL,
    DevReceiver nvarchar(250) NULL,
    DevShipper nvarchar(250) NULL,
    DevPRNumber nvarchar(50) NULL,
    DevPRDate datetime NULL,
    AutomaticText nvarchar(500) NULL,
    iSQType tinyint NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblSellingQuotationDetail (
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
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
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
    ComUnit decimal(28, 4) NOT NULL DEFAULT 0,
    ComOrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ComBaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingQuotation_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblSellingQuotation S' + dbo.AP_fWhere(@Where1, @Where2,
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.DocumentDate, S.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingQuotationDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblSellingQuotationDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Orders (SO, SOPA); iSODue: how far the order is delivered (9 done).
CREATE TABLE SI_tblSellingOrder (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SQID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    Remarks nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    CusObjectID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    SalesmanID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    ContractID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    DevNationID nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevPayment nvarchar(50) NULL,
    DevReceiver nvarchar(250) NULL,
    DevShipper nvarchar(250) NULL,
    DevNotify nvarchar(50) NULL,
    DevPort1 nvarchar(50) NULL,
    DevPort2 nvarchar(50) NULL,
    DevPONumber nvarchar(50) NULL,
    DevPODate datetime NULL,
    DevCountDate datetime NULL,
    IsBorrow bit NOT NULL DEFAULT 0,
    BorrowID nvarchar(50) NULL,
    BorrowAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BorrowDate datetime NULL,
    BorrowDue nvarchar(50) NULL,
    BorrowNotes nvarchar(500) NULL,
    AutomaticText nvarchar(500) NULL,
    iSOType tinyint NOT NULL DEFAULT 0,
    iSODue tinyint NOT NULL DEFAULT 0,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsCZ bit NOT NULL DEFAULT 0,
    IsParentSO bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblSellingOrderDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SQMRowID nvarchar(50) NULL,
    SQDRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    PRowID nvarchar(50) NULL,
    SQID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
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
    ComUnit decimal(28, 4) NOT NULL DEFAULT 0,
    ComOrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ComBaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ComboID nvarchar(50) NULL,
    PackID nvarchar(50) NULL,
    ScopePer decimal(28, 4) NOT NULL DEFAULT 0,
    Length decimal(28, 4) NOT NULL DEFAULT 0,
    Width decimal(28, 4) NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingOrder_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblSellingOrder S' + dbo.AP_fWhere(@Where1, @Where2,
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.DocumentDate, S.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingOrderDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblSellingOrderDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Deliveries (SI, SIPA) and returns (ST, IsST): one table; G and S both name the document.
CREATE TABLE SI_tblSellingItem (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    SIID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    DebtDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    ObjectID nvarchar(50) NULL,
    CusObjectID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    SalesmanID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    ContractID nvarchar(50) NULL,
    DebtAcctID nvarchar(50) NULL,
    VATAcctID nvarchar(50) NULL,
    VATCostAcctID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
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
    IRSMRowID nvarchar(50) NULL,
    DevNationID nvarchar(50) NULL,
    DevName nvarchar(250) NULL,
    DevAddress nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevPayment nvarchar(50) NULL,
    DevDriver nvarchar(50) NULL,
    DevTruck nvarchar(50) NULL,
    CusNumber nvarchar(50) NULL,
    CusDate datetime NULL,
    CusContract nvarchar(50) NULL,
    CusItem nvarchar(50) NULL,
    CusTruck nvarchar(50) NULL,
    VIPRowID nvarchar(50) NULL,
    BasePayAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseChangeAmt decimal(28, 4) NOT NULL DEFAULT 0,
    RetailID nvarchar(50) NULL,
    ShiftID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsBill bit NOT NULL DEFAULT 0,
    IsST bit NOT NULL DEFAULT 0,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsVATCost bit NOT NULL DEFAULT 0,
    IsFixedCost bit NOT NULL DEFAULT 0,
    IsHadSV bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblSellingItemDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    SIMReturnID nvarchar(50) NULL,
    SIDReturnID nvarchar(50) NULL,
    PRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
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
    ComUnit decimal(28, 4) NOT NULL DEFAULT 0,
    ComOrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    ComBaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    AmtCost decimal(28, 4) NOT NULL DEFAULT 0,
    InvAcctID nvarchar(50) NULL,
    CostAcctID nvarchar(50) NULL,
    SaleAcctID nvarchar(50) NULL,
    DiscAcctID nvarchar(50) NULL,
    ItemSeri nvarchar(50) NULL,
    IsBuy bit NOT NULL DEFAULT 0,
    Length decimal(28, 4) NOT NULL DEFAULT 0,
    Width decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock tinyint NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingItem_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItem S ON S.MRowID = G.MRowID' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingItemDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblSellingItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Sales invoices (SV) over deliveries: the deliveries invoiced and the item lines.
CREATE TABLE SI_tblSellingInvoice (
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
    CusNationID nvarchar(50) NULL,
    CusNumber nvarchar(50) NULL,
    CusDate datetime NULL,
    CusContract nvarchar(50) NULL,
    CusItem nvarchar(50) NULL,
    CusTruck nvarchar(50) NULL,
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
CREATE TABLE SI_tblSellingInvoiceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SIMRowID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    MemoVN nvarchar(500) NULL,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE SI_tblSellingInvoiceItem (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SIMRowID nvarchar(50) NULL,
    ItemName nvarchar(250) NULL,
    VATID nvarchar(50) NULL,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtDisc decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingInvoice_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM SI_tblSellingInvoice G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingInvoiceDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM SI_tblSellingInvoiceDetail WHERE (MRowID = @MRowID) ORDER BY iRow
GO
CREATE PROCEDURE SI_spSellingInvoiceItem_Load @MRowID nvarchar(50)
AS
    SELECT * FROM SI_tblSellingInvoiceItem WHERE (MRowID = @MRowID) ORDER BY iRow
GO
-- Packing lists (SPI).
CREATE TABLE SI_tblPackingList (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    PackingNo nvarchar(50) NULL,
    InvoiceNo nvarchar(50) NULL,
    PackingDate datetime NULL,
    InvoiceDate datetime NULL,
    ShipmentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrderNo nvarchar(50) NULL,
    Payment nvarchar(50) NULL,
    Consignee nvarchar(50) NULL,
    LCNo nvarchar(50) NULL,
    BLNo nvarchar(50) NULL,
    ContNo nvarchar(50) NULL,
    SealNo nvarchar(50) NULL,
    Vessel nvarchar(50) NULL,
    Port1 nvarchar(50) NULL,
    Port2 nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblPackingListDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SIMRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ItemName nvarchar(250) NULL,
    ItemNo nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    PcsInBox decimal(28, 4) NOT NULL DEFAULT 0,
    NumberBox decimal(28, 4) NOT NULL DEFAULT 0,
    PcsWeight decimal(28, 4) NOT NULL DEFAULT 0,
    NetWeight decimal(28, 4) NOT NULL DEFAULT 0,
    GrossWeight decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE SI_spPackingList_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblPackingList S' + dbo.AP_fWhere(@Where, '',
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.PackingDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spPackingListDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM SI_tblPackingListDetail WHERE (MRowID = @MRowID) ORDER BY RowID
GO
-- Discounts (SD) by items, item groups and customers for a date range.
CREATE TABLE SI_tblSellingDisc (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    SPMID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblSellingDiscDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    DiscPer decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE SI_tblSellingDiscGrp (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemGrpID nvarchar(50) NULL,
    DiscPer decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE SI_tblSellingDiscObj (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingDisc_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblSellingDisc S' + dbo.AP_fWhere(@Where1, @Where2,
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingDiscDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblSellingDiscDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE SI_spSellingDiscGrp_Load @MRowID nvarchar(50)
AS
    SELECT D.*, G.ItemGrpName FROM SI_tblSellingDiscGrp D LEFT JOIN CF_tblItemGrpList G ON G.ItemGrpID = D.ItemGrpID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE SI_spSellingDiscObj_Load @MRowID nvarchar(50), @SPMID nvarchar(50) = NULL
AS
    SELECT D.*, O.ObjectName FROM SI_tblSellingDiscObj D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Price lists (SPM, SPS, SPA by TransID) and the customers they apply to.
CREATE TABLE SI_tblSellingPrice (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrglID nvarchar(10) NULL,
    SPMID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblSellingPriceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PItemID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
    IsVolPrice bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE SI_tblSellingPriceObj (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingPrice_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblSellingPrice S' + dbo.AP_fWhere(@Where1, @Where2,
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingPriceDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblSellingPriceDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE SI_spSellingPriceObj_Load @MRowID nvarchar(50), @SPMID nvarchar(50) = NULL
AS
    SELECT D.*, O.ObjectName FROM SI_tblSellingPriceObj D LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Sales plans (SP) by period, customer and salesman.
CREATE TABLE SI_tblSellingPlan (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    BranchID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    ObjectID nvarchar(50) NULL,
    SalesmanID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblSellingPlanDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spSellingPlan_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblSellingPlan S' + dbo.AP_fWhere(@Where, '',
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.PeriodID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingPlanDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblSellingPlanDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Master plans (SMP) of an order: per order line what is in stock (BA) and what to buy (PR), make (MR) or outsource (OR).
CREATE TABLE SI_tblMasterPlan (
    SOMRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentDate datetime NULL,
    BranchID nvarchar(50) NULL,
    PeriodID nvarchar(7) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    Remarks nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE SI_tblMasterPlanDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQtyRQ decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyRQ decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyPR decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyPR decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyMR decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyMR decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyOR decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyOR decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyAJ decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyAJ decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyPO decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyPO decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyPM decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyPM decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyOM decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyOM decimal(28, 4) NOT NULL DEFAULT 0,
    IsDiff bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE SI_tblMasterPlanSub (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    RecType tinyint NOT NULL DEFAULT 0,
    TransID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE SI_spMasterPlan_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, S.DocumentID AS SOID, S.CusObjectID AS ObjectID, O.ObjectName FROM SI_tblMasterPlan P '
        + 'LEFT JOIN SI_tblSellingOrder S ON S.MRowID = P.SOMRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID'
        + dbo.AP_fWhere(@Where, '', 'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spMasterPlanDetail_Load @SOMRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.iFLevel, I.iFGood, I.Factor1 AS Factor, D.InvQtyPR+D.InvQtyMR+D.InvQtyOR AS InvQtyRSum, D.VolQtyPR+D.VolQtyMR+D.VolQtyOR AS VolQtyRSum FROM SI_tblMasterPlanDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.SOMRowID = @SOMRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE SI_spMasterPlanSub_Load @SOMRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM SI_tblMasterPlanSub D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.SOMRowID = @SOMRowID) ORDER BY D.iRow
GO
-- Schedules: delivery dates of order lines (SIS1), orders (SIS2) and master plans (SIS3).
CREATE PROCEDURE SI_spScheduleSI_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT D.RowID, S.MRowID, S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID AS ObjectID, D.ItemID, I.ItemName, '
        + 'I.InvUMID, I.VolUMID, D.InvQty, D.VolQty, D.Date1, D.Date2 FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID' + dbo.AP_fWhere(@Where1, @Where2,
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')') + ' ORDER BY D.Date1'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spScheduleSO_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT S.* FROM SI_tblSellingOrder S' + dbo.AP_fWhere(@Where1, @Where2,
        'S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY S.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spScheduleMP_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.SOMRowID AS MRowID, P.*, S.DocumentID AS SOID FROM SI_tblMasterPlan P LEFT JOIN SI_tblSellingOrder S ON S.MRowID = P.SOMRowID'
        + dbo.AP_fWhere(@Where1, @Where2, 'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- A retail bill's takings (017 RM_frmSellingItemRV/PV): the bill with what is left to take (OrglBal: its amount less the
-- receipts, plus the payments, that name it), and the receipt (RV) or payment (PV) written for it: a cash voucher of one
-- line against the bill's debt account and customer, which names the bill (RefID).
CREATE PROCEDURE SI_spSellingItem_CBLoad @MRowID nvarchar(50), @iData tinyint = 1
AS
    SELECT G.MRowID, G.BranchID, G.DocumentID, G.DocumentDate, G.InvObjectID, G.InvName, G.MemoVN, G.MemoEG, G.DebtAcctID,
        (SELECT ISNULL(SUM(D.OrglAmtAftVAT), 0) FROM SI_tblSellingItemDetail D WHERE D.MRowID = G.MRowID)
        - (SELECT ISNULL(SUM(CASE WHEN C.TransID = 'PV' THEN -X.OrglAmt ELSE X.OrglAmt END), 0) FROM CB_tblPRVoucher C
            INNER JOIN CB_tblPRVoucherDetail X ON X.MRowID = C.MRowID WHERE X.RefID = G.MRowID) AS OrglBal
    FROM SI_tblSellingItem G WHERE G.MRowID = @MRowID
GO
CREATE PROCEDURE SI_spSellingItem_CB @SIMRowID nvarchar(50), @CBMRowID nvarchar(50), @CBID nvarchar(50), @CBDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @CashAcctID nvarchar(50), @PRTypeID nvarchar(50), @Payer nvarchar(250), @OrglID nvarchar(10), @OrglRate decimal(28, 4),
    @OrglAmt decimal(28, 4), @BaseAmt decimal(28, 4), @TransID nvarchar(50), @ShiftID nvarchar(50), @AutomaticText nvarchar(50), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT TOP 1 @PeriodID = PeriodID FROM AP_tblPeriodList WHERE @CBDate BETWEEN Date1 AND Date2
    INSERT INTO CB_tblPRVoucher (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, MemoVN, MemoEG, Payer, ProfileID, BranchID, ObjectID, PRTypeID,
        CashAcctID, ShiftID, OrglID, OrglRate, OrglAmt, BaseAmt, AutomaticText, iData, CreatorID)
    SELECT @CBMRowID, NEWID(), @CBID, @CBDate, @PeriodID, @TransID, @MemoVN, @MemoEG, @Payer, G.ProfileID, G.BranchID, G.CusObjectID, @PRTypeID,
        @CashAcctID, @ShiftID, @OrglID, ISNULL(@OrglRate, 1), ISNULL(@OrglAmt, 0), ISNULL(@BaseAmt, 0), @AutomaticText, G.iData, @CreatorID
    FROM SI_tblSellingItem G WHERE G.MRowID = @SIMRowID
    INSERT INTO CB_tblPRVoucherDetail (RowID, MRowID, OffAcctID1, ObjectID, RefID, OrglID, OrglRate, OrglAmt1, BaseAmt1, OrglAmt, BaseAmt, JobID,
        InvNo, InvDate, InvName, Remarks, iRow)
    SELECT NEWID(), @CBMRowID, G.DebtAcctID, G.CusObjectID, @SIMRowID, @OrglID, ISNULL(@OrglRate, 1), ISNULL(@OrglAmt, 0), ISNULL(@BaseAmt, 0),
        ISNULL(@OrglAmt, 0), ISNULL(@BaseAmt, 0), G.JobID, G.DocumentID, G.DocumentDate, G.InvName, @MemoVN, 1
    FROM SI_tblSellingItem G WHERE G.MRowID = @SIMRowID
END
GO
