-- SI: sales (032): the setup Libs JS_SISetup reads, quotations, orders, deliveries, returns, invoices, packing lists,
-- prices, discounts, plans and schedules.

-- iDebtLimit, iDebtOverDue: what an order does when the customer's debt is over its limit or past its due date (0 not
-- used, 1 warn, 2 wait for approval, 3 refuse). InvForm/InvCode/InvSeri: the invoice form, its code and series (EX: for export).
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
    ItemSize int NOT NULL DEFAULT 0,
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
    BorrowDue datetime NULL,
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
    ItemSize int NOT NULL DEFAULT 0,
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
    ItemSize int NOT NULL DEFAULT 0,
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
-- The deliveries and returns of the caller's @Where, with the tick column the pick lists (invoices, returns) mark; G and S
-- both name the delivery, S in a subquery so that the search bar's unqualified columns are its own.
CREATE PROCEDURE SI_spSellingItem_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT CONVERT(bit, 0) AS Selected, G.* FROM SI_tblSellingItem G WHERE EXISTS (SELECT 1 FROM SI_tblSellingItem S'
        + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' AND S.MRowID = G.MRowID) ORDER BY G.DocumentDate, G.DocumentID'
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
    StampID nvarchar(50) NULL,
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
    ItemSize int NOT NULL DEFAULT 0,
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
    SET @SQL = 'SELECT S.*, (SELECT ISNULL(SUM(D.NetWeight), 0) FROM SI_tblPackingListDetail D WHERE D.MRowID = S.MRowID) AS NetWeight, '
        + '(SELECT ISNULL(SUM(D.GrossWeight), 0) FROM SI_tblPackingListDetail D WHERE D.MRowID = S.MRowID) AS GrossWeight FROM SI_tblPackingList S'
        + dbo.AP_fWhere(@Where, '',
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
    ItemSize int NOT NULL DEFAULT 0,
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
    ItemSize int NOT NULL DEFAULT 0,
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
    ItemSize int NOT NULL DEFAULT 0,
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
    ItemSize int NOT NULL DEFAULT 0,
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
    ItemSize int NOT NULL DEFAULT 0,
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

------------------------------------------------------------------------------------------------------------------------
-- Saving the documents: the screens stage their lines under @SessionID (..DetailTmp_Save, one call a line), then the
-- header's _Save replaces the document's lines with the staged ones and clears them.
------------------------------------------------------------------------------------------------------------------------
-- Staged lines of quotations, orders, deliveries and returns.
CREATE TABLE SI_tblSellingDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    SQMRowID nvarchar(50) NULL,
    SQDRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    SIMReturnID nvarchar(50) NULL,
    SIDReturnID nvarchar(50) NULL,
    PRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    PkgQty decimal(28, 4) NULL,
    InvUnit decimal(28, 4) NULL,
    VolUnit decimal(28, 4) NULL,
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
    ComUnit decimal(28, 4) NULL,
    ComOrglAmt decimal(28, 4) NULL,
    ComBaseAmt decimal(28, 4) NULL,
    InvCost decimal(28, 4) NULL,
    VolCost decimal(28, 4) NULL,
    AmtCost decimal(28, 4) NULL,
    InvAcctID nvarchar(50) NULL,
    CostAcctID nvarchar(50) NULL,
    SaleAcctID nvarchar(50) NULL,
    DiscAcctID nvarchar(50) NULL,
    ScopePer decimal(28, 4) NULL,
    ComboID nvarchar(50) NULL,
    PackID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE SI_spSellingQuotationDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @Date1 datetime, @Date2 datetime, @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @InvUnit decimal(28, 4),
    @VolUnit decimal(28, 4), @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4), @DiscPercent decimal(28, 4),
    @OrglAmtDisc decimal(28, 4), @BaseAmtDisc decimal(28, 4), @VATID nvarchar(50), @OrglAmtBefVAT decimal(28, 4), @BaseAmtBefVAT decimal(28, 4),
    @OrglAmtVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4), @ComUnit decimal(28, 4), @ComBaseAmt decimal(28, 4), @ComOrglAmt decimal(28, 4),
    @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, Date1, Date2, Factor, InvQty, VolQty, InvUnit, VolUnit,
        OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT,
        ComUnit, ComBaseAmt, ComOrglAmt, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @ItemID, @ColorID, @ItemSize, @Date1, @Date2, @Factor, @InvQty, @VolQty, @InvUnit, @VolUnit,
        @OrglAmtBefDisc, @BaseAmtBefDisc, @DiscPercent, @OrglAmtDisc, @BaseAmtDisc, @VATID, @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT,
        @ComUnit, @ComBaseAmt, @ComOrglAmt, @Remarks, @iRow)
GO
CREATE PROCEDURE SI_spSellingQuotation_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50), @SalesmanID nvarchar(50),
    @PaymentID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @DevPRNumber nvarchar(50),
    @DevPRDate datetime, @DevNationID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250),
    @DevReceiver nvarchar(250), @DevPayment nvarchar(50), @iSQType tinyint, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(500),
    @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingQuotation WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingQuotation (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingQuotation SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, ProfileID = @ProfileID,
        BranchID = @BranchID, ObjectID = @ObjectID, SalesmanID = @SalesmanID, PaymentID = @PaymentID, OrglID = @OrglID, OrglRate = @OrglRate,
        DevNationID = @DevNationID, DevName = @DevName, DevAddress = @DevAddress, DevPayment = @DevPayment, DevReceiver = @DevReceiver,
        DevShipper = @DevShipper, DevPRNumber = @DevPRNumber, DevPRDate = @DevPRDate, AutomaticText = @AutomaticText, iSQType = @iSQType,
        iApp = @iApp, iStatus = @iStatus
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingQuotationDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingQuotationDetail (RowID, MRowID, ItemID, ColorID, ItemSize, Factor, InvQty, VolQty, InvUnit, VolUnit,
        OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT,
        OrglAmtAftVAT, BaseAmtAftVAT, ComUnit, ComOrglAmt, ComBaseAmt, Date1, Date2, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ItemID, ColorID, ISNULL(ItemSize, 0), ISNULL(Factor, 1), ISNULL(InvQty, 0),
        ISNULL(VolQty, 0), ISNULL(InvUnit, 0), ISNULL(VolUnit, 0), ISNULL(OrglAmtBefDisc, 0), ISNULL(BaseAmtBefDisc, 0), ISNULL(DiscPercent, 0),
        ISNULL(OrglAmtDisc, 0), ISNULL(BaseAmtDisc, 0), VATID, ISNULL(OrglAmtBefVAT, 0), ISNULL(BaseAmtBefVAT, 0), ISNULL(OrglAmtVAT, 0),
        ISNULL(BaseAmtVAT, 0), ISNULL(OrglAmtBefVAT, 0) + ISNULL(OrglAmtVAT, 0), ISNULL(BaseAmtBefVAT, 0) + ISNULL(BaseAmtVAT, 0),
        ISNULL(ComUnit, 0), ISNULL(ComOrglAmt, 0), ISNULL(ComBaseAmt, 0), Date1, Date2, Remarks, ISNULL(iRow, 0)
    FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingQuotation_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblSellingQuotationDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingQuotation WHERE MRowID = @MRowID
END
GO
-- New lines of the items in #imp (SI_spSellingItemDetail_CFI, _Imp): the item's units, switches, factor, store, stock
-- account and output VAT (unless #imp names one), the quantity and price given and their amount.
CREATE PROCEDURE SI_spSellingLine_New
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SQMRowID, '' AS SQDRowID, '' AS SOMRowID, '' AS SODRowID, '' AS SIMReturnID,
        '' AS SIDReturnID, '' AS PRowID, I.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor,
        CONVERT(nvarchar(50), ISNULL(L.ColorID, 'ZZZ')) AS ColorID, CONVERT(int, ISNULL(L.ItemSize, 0)) AS ItemSize,
        CONVERT(nvarchar(50), ISNULL(I.StoreID, '')) AS StoreID, CONVERT(nvarchar(50), '') AS LocationID, I.Factor1 AS Factor,
        CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0)) AS InvQty, CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * I.Factor1) AS VolQty,
        CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), ISNULL(L.InvUnit, 0)) AS InvUnit,
        CONVERT(decimal(28, 4), CASE WHEN I.Factor1 = 0 THEN 0 ELSE ISNULL(L.InvUnit, 0) / I.Factor1 END) AS VolUnit,
        CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * ISNULL(L.InvUnit, 0)) AS OrglAmtBefDisc,
        CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * ISNULL(L.InvUnit, 0)) AS BaseAmtBefDisc, CONVERT(decimal(28, 4), 0) AS DiscPercent,
        CONVERT(decimal(28, 4), 0) AS OrglAmtDisc, CONVERT(decimal(28, 4), 0) AS BaseAmtDisc,
        CONVERT(nvarchar(50), ISNULL(NULLIF(L.VATID, ''), ISNULL(I.OutVATID, ''))) AS VATID,
        CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * ISNULL(L.InvUnit, 0)) AS OrglAmtBefVAT,
        CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * ISNULL(L.InvUnit, 0)) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS OrglAmtVAT,
        CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * ISNULL(L.InvUnit, 0)) AS OrglAmtAftVAT,
        CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0) * ISNULL(L.InvUnit, 0)) AS BaseAmtAftVAT, CONVERT(decimal(28, 4), 0) AS ComUnit,
        CONVERT(decimal(28, 4), 0) AS ComOrglAmt, CONVERT(decimal(28, 4), 0) AS ComBaseAmt, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS AmtCost, CONVERT(nvarchar(50), ISNULL(I.InvAcctID, '')) AS InvAcctID,
        CONVERT(nvarchar(50), '') AS CostAcctID, CONVERT(nvarchar(50), '') AS SaleAcctID, CONVERT(nvarchar(50), '') AS DiscAcctID,
        CONVERT(decimal(28, 4), 0) AS ScopePer, CONVERT(nvarchar(50), '') AS ComboID, CONVERT(nvarchar(50), '') AS PackID,
        CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)) AS Date1, CONVERT(datetime, CONVERT(nvarchar(10), GETDATE(), 111)) AS Date2,
        CONVERT(nvarchar(500), ISNULL(L.Remarks, '')) AS Remarks, CONVERT(int, 0) AS iRow, CONVERT(tinyint, 0) AS iLock
    FROM #imp L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    ORDER BY L.iRow, I.ItemID
GO
-- Items picked in AL_frmItemSelected (AP_tblItemList under @SessionID); quotations and orders take the same lines.
CREATE PROCEDURE SI_spSellingItemDetail_CFI @SessionID nvarchar(50)
AS
BEGIN
    CREATE TABLE #imp (ItemID nvarchar(50), ColorID nvarchar(50), ItemSize int, InvQty decimal(28, 4), InvUnit decimal(28, 4),
        VATID nvarchar(50), Remarks nvarchar(500), iRow int)
    INSERT INTO #imp (ItemID, ColorID, ItemSize, iRow) SELECT ItemID, ColorID, ItemSize, 0 FROM AP_tblItemList WHERE SessionID = @SessionID
    EXEC SI_spSellingLine_New
END
GO
-- The lines imported from Excel (JS_frmImport) into z<OutputName>_<sheet>, the sheet named after the screen (SQ, SO,
-- SI): ItemID, ColorID, ItemSize, InvQty, InvUnit, VATID, Remarks.
CREATE PROCEDURE SI_spSellingItemDetail_Imp @OutputName nvarchar(100), @Sheet nvarchar(50) = 'SI'
AS
BEGIN
    CREATE TABLE #imp (ItemID nvarchar(50), ColorID nvarchar(50), ItemSize int, InvQty decimal(28, 4), InvUnit decimal(28, 4),
        VATID nvarchar(50), Remarks nvarchar(500), iRow int IDENTITY(1, 1))
    EXEC ('INSERT INTO #imp (ItemID, ColorID, ItemSize, InvQty, InvUnit, VATID, Remarks) SELECT ItemID, ColorID, ItemSize, InvQty, InvUnit, VATID, '
        + 'Remarks FROM [z' + @OutputName + '_' + @Sheet + '] WHERE ISNULL(ItemID, '''') <> ''''')
    EXEC SI_spSellingLine_New
END
GO
CREATE PROCEDURE SI_spSellingQuotationDetail_Imp @OutputName nvarchar(100)
AS
    EXEC SI_spSellingItemDetail_Imp @OutputName, 'SQ'
GO
CREATE PROCEDURE SI_spSellingOrderDetail_Imp @OutputName nvarchar(100)
AS
    EXEC SI_spSellingItemDetail_Imp @OutputName, 'SO'
GO
CREATE PROCEDURE SI_spSellingQuotationDetail_CFI @SessionID nvarchar(50)
AS
    EXEC SI_spSellingItemDetail_CFI @SessionID
GO
CREATE PROCEDURE SI_spSellingOrderDetail_CFI @SessionID nvarchar(50)
AS
    EXEC SI_spSellingItemDetail_CFI @SessionID
GO
-- Orders (SO, SOPA). Lines taken from quotations (SQMRowID/SQDRowID) or from a parent order (SOMRowID/SODRowID) mark
-- how far those are ordered; the customer's open debts are held against the setup's rules (SI_tblSetup iDebtLimit on
-- DM_tblDebtLimit, iDebtOverDue on debts past their due date: 2 leaves the order waiting for approval, 3 refuses it).
CREATE PROCEDURE SI_spSellingOrderDetailTmp_Save @SRowID nvarchar(50), @SQMRowID nvarchar(50), @SQDRowID nvarchar(50), @SOMRowID nvarchar(50),
    @SODRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50), @Date1 datetime,
    @Date2 datetime, @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @InvUnit decimal(28, 4), @VolUnit decimal(28, 4),
    @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4), @DiscPercent decimal(28, 4), @OrglAmtDisc decimal(28, 4),
    @BaseAmtDisc decimal(28, 4), @VATID nvarchar(50), @OrglAmtBefVAT decimal(28, 4), @BaseAmtBefVAT decimal(28, 4), @OrglAmtVAT decimal(28, 4),
    @BaseAmtVAT decimal(28, 4), @ScopePer decimal(28, 4), @ComUnit decimal(28, 4), @ComBaseAmt decimal(28, 4), @ComOrglAmt decimal(28, 4),
    @Remarks nvarchar(500), @ComboID nvarchar(50), @PackID nvarchar(50), @PRowID nvarchar(50), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingDetailTmp (SessionID, RowID, SQMRowID, SQDRowID, SOMRowID, SODRowID, ItemID, ColorID, ItemSize, StoreID, Date1,
        Date2, Factor, InvQty, VolQty, InvUnit, VolUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, VATID,
        OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, ScopePer, ComUnit, ComBaseAmt, ComOrglAmt, Remarks, ComboID, PackID, PRowID, iRow)
    VALUES (@SessionID, @SRowID, @SQMRowID, @SQDRowID, @SOMRowID, @SODRowID, @ItemID, @ColorID, @ItemSize, @StoreID, @Date1,
        @Date2, @Factor, @InvQty, @VolQty, @InvUnit, @VolUnit, @OrglAmtBefDisc, @BaseAmtBefDisc, @DiscPercent, @OrglAmtDisc, @BaseAmtDisc, @VATID,
        @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT, @ScopePer, @ComUnit, @ComBaseAmt, @ComOrglAmt, @Remarks, @ComboID, @PackID,
        @PRowID, @iRow)
GO
CREATE PROCEDURE SI_spSellingOrder_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @Remarks nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @CusObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @SalesmanID nvarchar(50), @PaymentID nvarchar(50), @ContractID nvarchar(50), @ExecutorID nvarchar(50),
    @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @DevNationID nvarchar(50), @DevPONumber nvarchar(50),
    @DevPODate datetime, @DevCountDate datetime, @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250),
    @DevReceiver nvarchar(250), @DevNotify nvarchar(50), @DevPort1 nvarchar(50), @DevPort2 nvarchar(50), @DevPayment nvarchar(50),
    @iSOType tinyint, @iApp tinyint, @iStatus tinyint, @IsParentSO bit, @IsCZ bit, @IsBorrow bit, @BorrowID nvarchar(50),
    @BorrowAmt decimal(28, 4), @BorrowDate datetime, @BorrowDue datetime, @BorrowNotes nvarchar(500), @AutomaticText nvarchar(500),
    @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @iDebtLimit tinyint, @iDebtOverDue tinyint, @Debt decimal(28, 4), @Limit decimal(28, 4), @OverDue int
    SELECT @iDebtLimit = iDebtLimit, @iDebtOverDue = iDebtOverDue FROM SI_tblSetup WHERE IsActive = 1
    SELECT @Debt = ISNULL(SUM(BaseBal), 0), @OverDue = ISNULL(SUM(CASE WHEN DueDate < @DocumentDate AND BaseBal > 0 THEN 1 ELSE 0 END), 0)
    FROM DM_tblDebtList WHERE ObjectID = @CusObjectID AND IsClosed = 0 AND ISNULL(MRowID, '') <> @MRowID
    SELECT @Limit = DebtLimit FROM DM_tblDebtLimit WHERE ObjectID = @CusObjectID
    IF ISNULL(@iDebtLimit, 0) = 3 AND @Limit IS NOT NULL AND @Debt > @Limit
    BEGIN
        RAISERROR (N'Khách hàng %s có công nợ vượt hạn mức: không được lập đơn hàng.', 16, 1, @CusObjectID)
        RETURN
    END
    IF ISNULL(@iDebtOverDue, 0) = 3 AND @OverDue > 0
    BEGIN
        RAISERROR (N'Khách hàng %s có công nợ quá hạn thanh toán: không được lập đơn hàng.', 16, 1, @CusObjectID)
        RETURN
    END
    IF (ISNULL(@iDebtLimit, 0) = 2 AND @Limit IS NOT NULL AND @Debt > @Limit) OR (ISNULL(@iDebtOverDue, 0) = 2 AND @OverDue > 0)
        SET @iApp = 1
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingOrder WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingOrder (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingOrder SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG, Remarks = @Remarks,
        ProfileID = @ProfileID, BranchID = @BranchID, CusObjectID = @CusObjectID, InvObjectID = @InvObjectID, SalesmanID = @SalesmanID,
        ExecutorID = @ExecutorID, PaymentID = @PaymentID, ContractID = @ContractID, OrglID = @OrglID, OrglRate = @OrglRate,
        DevNationID = @DevNationID, DevName = @DevName, DevAddress = @DevAddress, DevPayment = @DevPayment, DevReceiver = @DevReceiver,
        DevShipper = @DevShipper, DevNotify = @DevNotify, DevPort1 = @DevPort1, DevPort2 = @DevPort2, DevPONumber = @DevPONumber,
        DevPODate = @DevPODate, DevCountDate = @DevCountDate, IsBorrow = @IsBorrow, BorrowID = @BorrowID, BorrowAmt = @BorrowAmt,
        BorrowDate = @BorrowDate, BorrowDue = @BorrowDue, BorrowNotes = @BorrowNotes, AutomaticText = @AutomaticText, iSOType = @iSOType,
        iApp = @iApp, iStatus = @iStatus, IsCZ = @IsCZ, IsParentSO = @IsParentSO
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingOrderDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingOrderDetail (RowID, MRowID, SQMRowID, SQDRowID, SOMRowID, SODRowID, PRowID, SQID, ItemID, ColorID, ItemSize, StoreID,
        Factor, InvQty, VolQty, InvUnit, VolUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, VATID, OrglAmtBefVAT,
        BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, ComUnit, ComOrglAmt, ComBaseAmt, ComboID, PackID, ScopePer, Date1,
        Date2, Remarks, iRow, Length, Width)
    SELECT ISNULL(T.RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, T.SQMRowID, T.SQDRowID, T.SOMRowID, T.SODRowID, T.PRowID, Q.DocumentID,
        T.ItemID, T.ColorID, ISNULL(T.ItemSize, 0), T.StoreID, ISNULL(T.Factor, 1), ISNULL(T.InvQty, 0), ISNULL(T.VolQty, 0), ISNULL(T.InvUnit, 0),
        ISNULL(T.VolUnit, 0), ISNULL(T.OrglAmtBefDisc, 0), ISNULL(T.BaseAmtBefDisc, 0), ISNULL(T.DiscPercent, 0), ISNULL(T.OrglAmtDisc, 0),
        ISNULL(T.BaseAmtDisc, 0), T.VATID, ISNULL(T.OrglAmtBefVAT, 0), ISNULL(T.BaseAmtBefVAT, 0), ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtVAT, 0),
        ISNULL(T.OrglAmtBefVAT, 0) + ISNULL(T.OrglAmtVAT, 0), ISNULL(T.BaseAmtBefVAT, 0) + ISNULL(T.BaseAmtVAT, 0), ISNULL(T.ComUnit, 0),
        ISNULL(T.ComOrglAmt, 0), ISNULL(T.ComBaseAmt, 0), T.ComboID, T.PackID, ISNULL(T.ScopePer, 0), T.Date1, T.Date2, T.Remarks, ISNULL(T.iRow, 0),
        ISNULL(C.Length, 0), ISNULL(C.Width, 0)
    FROM SI_tblSellingDetailTmp T LEFT JOIN SI_tblSellingQuotation Q ON Q.MRowID = T.SQMRowID LEFT JOIN CF_tblItemColorList C ON C.ColorID = T.ColorID
    WHERE T.SessionID = @SessionID AND ISNULL(T.ItemID, '') <> ''
    DELETE FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID
    UPDATE SI_tblSellingOrder SET SQID = (SELECT MIN(SQID) FROM SI_tblSellingOrderDetail WHERE MRowID = @MRowID) WHERE MRowID = @MRowID
    EXEC SI_spSellingQuotation_Status
END
GO
-- How far each quotation is ordered: 1 in part, 2 in full (closed when the setup closes quotations so).
CREATE PROCEDURE SI_spSellingQuotation_Status
AS
BEGIN
    UPDATE SI_tblSellingQuotation SET iStatus = CASE
        WHEN NOT EXISTS (SELECT 1 FROM SI_tblSellingOrderDetail O WHERE O.SQMRowID = SI_tblSellingQuotation.MRowID) THEN 0
        WHEN EXISTS (SELECT 1 FROM SI_tblSellingQuotationDetail D WHERE D.MRowID = SI_tblSellingQuotation.MRowID
            AND D.InvQty > (SELECT ISNULL(SUM(O.InvQty), 0) FROM SI_tblSellingOrderDetail O WHERE O.SQDRowID = D.RowID)) THEN 1
        ELSE 2 END
    UPDATE SI_tblSellingQuotation SET IsClosed = 1 WHERE iStatus = 2 AND EXISTS (SELECT 1 FROM SI_tblSetup WHERE IsActive = 1 AND IsSQAutoClose = 1)
END
GO
CREATE PROCEDURE SI_spSellingOrder_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblSellingOrderDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingOrder WHERE MRowID = @MRowID
    EXEC SI_spSellingQuotation_Status
END
GO
-- The loan contract of an order (SI_frmSellingOrder's borrow tab), saved on its own.
CREATE PROCEDURE SI_spSellingOrder_Borrow @MRowID nvarchar(50), @IsBorrow bit, @BorrowID nvarchar(50), @BorrowAmt decimal(28, 4),
    @BorrowDate datetime, @BorrowDue datetime, @BorrowNotes nvarchar(500)
AS
    UPDATE SI_tblSellingOrder SET IsBorrow = @IsBorrow, BorrowID = @BorrowID, BorrowAmt = @BorrowAmt, BorrowDate = @BorrowDate,
        BorrowDue = @BorrowDue, BorrowNotes = @BorrowNotes
    WHERE MRowID = @MRowID
GO
-- Deposits taken on an order (SI_frmSellingOrderCB).
CREATE TABLE SI_tblSellingOrderCB (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    MemoVN nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE SI_spSellingOrderCB_Load @TransID nvarchar(50), @MRowID nvarchar(50)
AS
    SELECT RowID, DocumentDate, BaseAmt, MemoVN, CreatorID FROM SI_tblSellingOrderCB WHERE MRowID = @MRowID AND TransID = @TransID
    ORDER BY DocumentDate, CreatedDate
GO
CREATE PROCEDURE SI_spSellingOrderCB_Save @TransID nvarchar(50), @MRowID nvarchar(50), @DocumentDate datetime, @BaseAmt decimal(28, 4),
    @MemoVN nvarchar(500), @CreatorID nvarchar(50)
AS
    INSERT INTO SI_tblSellingOrderCB (RowID, MRowID, TransID, DocumentDate, BaseAmt, MemoVN, CreatorID)
    VALUES (CONVERT(nvarchar(50), NEWID()), @MRowID, @TransID, @DocumentDate, @BaseAmt, @MemoVN, @CreatorID)
GO
-- The open lines of the quotations picked (AP_tblSessionList, MRowID) as order lines: what is not yet ordered.
CREATE PROCEDURE SI_spSellingOrderDetail_SQ @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.MRowID AS SQMRowID, D.RowID AS SQDRowID, Q.DocumentID AS SQID, CONVERT(nvarchar(50), '') AS SOMRowID,
        CONVERT(nvarchar(50), '') AS SODRowID, CONVERT(nvarchar(50), '') AS PRowID, D.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor,
        I.IsSize, I.IsFixedFactor, D.ColorID, D.ItemSize, CONVERT(nvarchar(50), ISNULL(I.StoreID, '')) AS StoreID, D.Factor,
        D.InvQty - ISNULL(O.InvQty, 0) AS InvQty, (D.InvQty - ISNULL(O.InvQty, 0)) * D.Factor AS VolQty, D.InvUnit, D.VolUnit,
        D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtBefVAT, D.BaseAmtBefVAT, D.OrglAmtVAT,
        D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.ComUnit, D.ComOrglAmt, D.ComBaseAmt, D.Date1, D.Date2, D.Remarks, D.iRow, D.iLock
    FROM SI_tblSellingQuotationDetail D INNER JOIN SI_tblSellingQuotation Q ON Q.MRowID = D.MRowID
        INNER JOIN AP_tblSessionList S ON S.SessionID = @SessionID AND S.CFID = 'MRowID' AND S.CodeID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN (SELECT SQDRowID, SUM(InvQty) AS InvQty FROM SI_tblSellingOrderDetail GROUP BY SQDRowID) O ON O.SQDRowID = D.RowID
    WHERE D.InvQty > ISNULL(O.InvQty, 0)
    ORDER BY Q.DocumentDate, Q.DocumentID, D.iRow
GO
-- The open lines of the quotation numbered @SQID.
CREATE PROCEDURE SI_spSellingOrderDetail_SQID @SQID nvarchar(50)
AS
BEGIN
    DECLARE @SessionID nvarchar(50)
    SET @SessionID = CONVERT(nvarchar(50), NEWID())
    INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) SELECT @SessionID, 'MRowID', MRowID FROM SI_tblSellingQuotation WHERE DocumentID = @SQID
    EXEC SI_spSellingOrderDetail_SQ @SessionID
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID
END
GO
-- The lines of the parent order numbered @SOID not yet taken by its child orders.
CREATE PROCEDURE SI_spSellingOrderDetail_SOID @SOID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), '') AS SQMRowID, CONVERT(nvarchar(50), '') AS SQDRowID,
        D.MRowID AS SOMRowID, D.RowID AS SODRowID, D.PRowID, D.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize,
        I.IsFixedFactor, D.ColorID, D.ItemSize, D.StoreID, D.Factor, D.InvQty - ISNULL(C.InvQty, 0) AS InvQty,
        (D.InvQty - ISNULL(C.InvQty, 0)) * D.Factor AS VolQty, D.InvUnit, D.VolUnit, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent,
        D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtBefVAT, D.BaseAmtBefVAT, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT,
        D.ComUnit, D.ComOrglAmt, D.ComBaseAmt, D.ComboID, D.PackID, D.ScopePer, D.Date1, D.Date2, D.Remarks, D.iRow, D.iLock
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN (SELECT SODRowID, SUM(InvQty) AS InvQty FROM SI_tblSellingOrderDetail GROUP BY SODRowID) C ON C.SODRowID = D.RowID
    WHERE (S.DocumentID = @SOID) AND D.InvQty > ISNULL(C.InvQty, 0)
    ORDER BY D.iRow
GO
-- Deliveries (SI, SIPA) and returns (ST, IsST 1; their lines name the delivery line returned, SIDReturnID). A saved
-- delivery leaves its receivable in DM_tblDebtList (a return a negative one; without its VAT when the delivery has none,
-- IsNoneVAT, which its invoice bills) and marks how far its orders are
-- delivered (SI_tblSellingOrder.iSODue: 1 in part, 9 in full, closed when the setup closes orders so).
CREATE PROCEDURE SI_spSellingItemDetailTmp_Save @SRowID nvarchar(50), @SOMRowID nvarchar(50), @SODRowID nvarchar(50), @SIMReturnID nvarchar(50),
    @SIDReturnID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50),
    @LocationID nvarchar(50), @Factor decimal(28, 6), @InvQty decimal(28, 4), @VolQty decimal(28, 4), @PkgQty decimal(28, 4),
    @InvUnit decimal(28, 4), @VolUnit decimal(28, 4), @OrglAmtBefDisc decimal(28, 4), @BaseAmtBefDisc decimal(28, 4),
    @DiscPercent decimal(28, 4), @OrglAmtDisc decimal(28, 4), @BaseAmtDisc decimal(28, 4), @VATID nvarchar(50), @OrglAmtBefVAT decimal(28, 4),
    @BaseAmtBefVAT decimal(28, 4), @OrglAmtVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4), @ComUnit decimal(28, 4), @ComBaseAmt decimal(28, 4),
    @ComOrglAmt decimal(28, 4), @InvCost decimal(28, 4), @VolCost decimal(28, 4), @AmtCost decimal(28, 4), @InvAcctID nvarchar(50),
    @CostAcctID nvarchar(50), @SaleAcctID nvarchar(50), @DiscAcctID nvarchar(50), @Remarks nvarchar(500), @PRowID nvarchar(50), @iRow int,
    @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingDetailTmp (SessionID, RowID, SOMRowID, SODRowID, SIMReturnID, SIDReturnID, ItemID, ColorID, ItemSize, StoreID,
        LocationID, Factor, InvQty, VolQty, PkgQty, InvUnit, VolUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc,
        VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, ComUnit, ComBaseAmt, ComOrglAmt, InvCost, VolCost, AmtCost, InvAcctID,
        CostAcctID, SaleAcctID, DiscAcctID, Remarks, PRowID, iRow)
    VALUES (@SessionID, @SRowID, @SOMRowID, @SODRowID, @SIMReturnID, @SIDReturnID, @ItemID, @ColorID, @ItemSize, @StoreID,
        @LocationID, @Factor, @InvQty, @VolQty, @PkgQty, @InvUnit, @VolUnit, @OrglAmtBefDisc, @BaseAmtBefDisc, @DiscPercent, @OrglAmtDisc,
        @BaseAmtDisc, @VATID, @OrglAmtBefVAT, @BaseAmtBefVAT, @OrglAmtVAT, @BaseAmtVAT, @ComUnit, @ComBaseAmt, @ComOrglAmt, @InvCost, @VolCost,
        @AmtCost, @InvAcctID, @CostAcctID, @SaleAcctID, @DiscAcctID, @Remarks, @PRowID, @iRow)
GO
CREATE PROCEDURE SI_spSellingItem_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @DebtDate datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @SalesmanID nvarchar(50), @PaymentID nvarchar(50), @ContractID nvarchar(50), @DebtAcctID nvarchar(50),
    @VATAcctID nvarchar(50), @VATCostAcctID nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50),
    @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @ProfileID nvarchar(50),
    @BranchID nvarchar(50), @TransID nvarchar(50), @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50),
    @InvValue decimal(28, 4), @InvDate datetime, @InvName nvarchar(250), @InvAddress nvarchar(500), @TaxCode nvarchar(50),
    @InvBuyer nvarchar(250), @InvRemarks nvarchar(500), @InvMode nvarchar(50), @TransporterID nvarchar(50), @IRSMRowID nvarchar(50),
    @DevNationID nvarchar(50), @DevName nvarchar(250), @DevAddress nvarchar(500), @DevShipper nvarchar(250), @DevReceiver nvarchar(250),
    @DevPayment nvarchar(50), @DevDriver nvarchar(50), @DevTruck nvarchar(50), @CusNumber nvarchar(50), @CusDate datetime,
    @CusContract nvarchar(50), @CusItem nvarchar(50), @CusTruck nvarchar(50), @IsBill bit, @IsST bit, @IsNoneVAT bit, @IsVATCost bit,
    @IsFixedCost bit, @iData tinyint, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(500), @CreatorID nvarchar(50),
    @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingItem WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingItem (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingItem SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        DebtDate = @DebtDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG,
        OrglID = @OrglID, OrglRate = @OrglRate, ObjectID = @ObjectID, CusObjectID = @ObjectID, InvObjectID = @InvObjectID,
        SalesmanID = @SalesmanID, PaymentID = @PaymentID, ContractID = @ContractID, DebtAcctID = @DebtAcctID, VATAcctID = @VATAcctID,
        VATCostAcctID = @VATCostAcctID, JobID = @JobID, CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID,
        ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, ProfileID = @ProfileID, BranchID = @BranchID, InvForm = @InvForm, InvCode = @InvCode,
        InvSeri = @InvSeri, InvNo = @InvNo, InvValue = @InvValue, InvDate = @InvDate, InvName = @InvName, InvAddress = @InvAddress,
        TaxCode = @TaxCode, InvBuyer = @InvBuyer, InvRemarks = @InvRemarks, InvMode = @InvMode, TransporterID = @TransporterID,
        IRSMRowID = @IRSMRowID, DevNationID = @DevNationID, DevName = @DevName, DevAddress = @DevAddress, DevShipper = @DevShipper,
        DevReceiver = @DevReceiver, DevPayment = @DevPayment, DevDriver = @DevDriver, DevTruck = @DevTruck, CusNumber = @CusNumber,
        CusDate = @CusDate, CusContract = @CusContract, CusItem = @CusItem, CusTruck = @CusTruck, IsBill = @IsBill, IsST = @IsST,
        IsNoneVAT = @IsNoneVAT, IsVATCost = @IsVATCost, IsFixedCost = @IsFixedCost, iData = @iData, iApp = @iApp, iStatus = @iStatus,
        AutomaticText = @AutomaticText
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingItemDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, SOMRowID, SODRowID, SIMReturnID, SIDReturnID, PRowID, ItemID, ColorID, ItemSize,
        StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvUnit, VolUnit, OrglAmtBefDisc, BaseAmtBefDisc, DiscPercent, OrglAmtDisc,
        BaseAmtDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT, ComUnit, ComOrglAmt, ComBaseAmt,
        InvCost, VolCost, AmtCost, InvAcctID, CostAcctID, SaleAcctID, DiscAcctID, Remarks, iRow, Length, Width)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SOMRowID, SODRowID, SIMReturnID, SIDReturnID, PRowID, ItemID, ColorID,
        ISNULL(ItemSize, 0), StoreID, LocationID, ISNULL(Factor, 1), ISNULL(InvQty, 0), ISNULL(VolQty, 0), ISNULL(PkgQty, 0), ISNULL(InvUnit, 0),
        ISNULL(VolUnit, 0), ISNULL(OrglAmtBefDisc, 0), ISNULL(BaseAmtBefDisc, 0), ISNULL(DiscPercent, 0), ISNULL(OrglAmtDisc, 0),
        ISNULL(BaseAmtDisc, 0), VATID, ISNULL(OrglAmtBefVAT, 0), ISNULL(BaseAmtBefVAT, 0), ISNULL(OrglAmtVAT, 0), ISNULL(BaseAmtVAT, 0),
        ISNULL(OrglAmtBefVAT, 0) + ISNULL(OrglAmtVAT, 0), ISNULL(BaseAmtBefVAT, 0) + ISNULL(BaseAmtVAT, 0), ISNULL(ComUnit, 0),
        ISNULL(ComOrglAmt, 0), ISNULL(ComBaseAmt, 0), ISNULL(InvCost, 0), ISNULL(VolCost, 0), ISNULL(AmtCost, 0), InvAcctID, CostAcctID,
        SaleAcctID, DiscAcctID, Remarks, ISNULL(iRow, 0),
        ISNULL((SELECT C.Length FROM CF_tblItemColorList C WHERE C.ColorID = SI_tblSellingDetailTmp.ColorID), 0),
        ISNULL((SELECT C.Width FROM CF_tblItemColorList C WHERE C.ColorID = SI_tblSellingDetailTmp.ColorID), 0)
    FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID
    DELETE FROM DM_tblDebtList WHERE DebtID = @MRowID
    INSERT INTO DM_tblDebtList (DebtID, MRowID, TransID, DocumentID, DocumentDate, DueDate, BranchID, ObjectID, DebtAcctID, OrglID, OrglRate,
        OrglAmt, BaseAmt, OrglBal, BaseBal, MemoVN, InvNo, InvDate, CreatorID)
    SELECT @MRowID, @MRowID, @TransID, @DocumentID, @DocumentDate, @DebtDate, @BranchID, @InvObjectID, @DebtAcctID, @OrglID, @OrglRate,
        S.OrglAmt, S.BaseAmt, S.OrglAmt, S.BaseAmt, @MemoVN, NULLIF(@InvNo, ''), @InvDate, @CreatorID
    FROM (SELECT CASE WHEN @IsST = 1 THEN -1 ELSE 1 END * SUM(OrglAmtAftVAT - CASE WHEN @IsNoneVAT = 1 THEN OrglAmtVAT ELSE 0 END) AS OrglAmt,
        CASE WHEN @IsST = 1 THEN -1 ELSE 1 END * SUM(BaseAmtAftVAT - CASE WHEN @IsNoneVAT = 1 THEN BaseAmtVAT ELSE 0 END) AS BaseAmt
        FROM SI_tblSellingItemDetail WHERE MRowID = @MRowID) S
    EXEC SI_spSellingItem_Post @MRowID
    EXEC SI_spSellingOrder_Status
END
GO
-- What a saved delivery or return posts: its goods out of stock (a return's back in) as a stock voucher of the same
-- id (IV_tblIEInventory IE or II, SystemID the sales TransID, read-only in IV), and its journal entry: debt against
-- sales, discount and VAT (none for a delivery without VAT, IsNoneVAT: its invoice SV books that), cost against stock
-- (a return the other way round). The deliveries are those whose MRowID is LIKE @MRowID and dated @Date1..@Date2 when given (GJ_frmRePost and the ledger's re-post: '%' and the range); @iPost 0
-- takes their postings away. The entries then post as GJ_spJournalEntry_Post posts them (debts and their balances).
CREATE PROCEDURE SI_spSellingItem_Post @MRowID nvarchar(50) = '%', @Date1 datetime = NULL, @Date2 datetime = NULL, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID INTO #SI FROM SI_tblSellingItem
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (@Date1 IS NULL OR DocumentDate >= CONVERT(date, @Date1))
        AND (@Date2 IS NULL OR DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    DELETE FROM IV_tblIEInventoryDetail WHERE MRowID IN (SELECT MRowID FROM #SI)
    DELETE FROM IV_tblIEInventory WHERE MRowID IN (SELECT MRowID FROM #SI)
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #SI)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #SI)
    IF @iPost = 0 RETURN
    INSERT INTO IV_tblIEInventory (MRowID, StampID, DocumentID, DocumentDate, PeriodID, TransID, SystemID, MemoVN, MemoEG, OrglID, ObjectID,
        ProfileID, BranchID, TransporterID, DevName, DevAddress, DevShipper, DevReceiver, DevTruck, DevDriver, iData, iApp, IsFixedCost, CreatorID)
    SELECT MRowID, StampID, DocumentID, DocumentDate, PeriodID, CASE WHEN IsST = 1 THEN 'II' ELSE 'IE' END, TransID, MemoVN, MemoEG, OrglID, ObjectID,
        ProfileID, BranchID, TransporterID, DevName, DevAddress, DevShipper, DevReceiver, DevTruck, DevDriver, iData, iApp, IsFixedCost, CreatorID
    FROM SI_tblSellingItem WHERE MRowID IN (SELECT MRowID FROM #SI)
    INSERT INTO IV_tblIEInventoryDetail (RowID, MRowID, SOMRowID, ItemID, ColorID, ItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty,
        InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, Remarks, iRow)
    SELECT D.RowID, D.MRowID, D.SOMRowID, D.ItemID, D.ColorID, D.ItemSize, D.StoreID, D.LocationID, D.Factor, D.InvQty, D.VolQty, D.PkgQty, D.InvCost,
        D.VolCost, D.AmtCost, D.InvAcctID, D.CostAcctID, D.Remarks, D.iRow
    FROM SI_tblSellingItemDetail D INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.MRowID IN (SELECT MRowID FROM #SI) AND I.iItem <> 0
    INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, SystemID, ProfileID, ObjectID, OrglID,
        MemoVN, MemoEG, AutomaticText, iData, iApp, iStatus, CreatorID)
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, 'SI', ProfileID, ObjectID, OrglID, MemoVN, MemoEG,
        LEFT(AutomaticText, 50), iData, iApp, iStatus, CreatorID
    FROM SI_tblSellingItem WHERE MRowID IN (SELECT MRowID FROM #SI) AND ISNULL(DocumentID, '') <> ''
    SELECT D.MRowID, D.iRow, CASE WHEN G.IsST = 1 THEN 0 ELSE 1 END AS F, G.DebtAcctID, G.VATAcctID, D.SaleAcctID, D.DiscAcctID, D.CostAcctID,
        D.InvAcctID, D.BaseAmtBefDisc, D.BaseAmtDisc, CASE WHEN G.IsNoneVAT = 1 THEN 0 ELSE D.BaseAmtVAT END AS BaseAmtVAT, D.AmtCost,
        D.OrglAmtBefDisc, D.OrglAmtDisc, CASE WHEN G.IsNoneVAT = 1 THEN 0 ELSE D.OrglAmtVAT END AS OrglAmtVAT
    INTO #GJ
    FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem G ON G.MRowID = D.MRowID WHERE D.MRowID IN (SELECT MRowID FROM #SI)
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID, ACode3ID,
        ACode4ID, ACode5ID, MemoVN, iRow, OrglID, OrglDebit, OrglCredit)
    SELECT CONVERT(nvarchar(50), NEWID()), E.MRowID, CASE WHEN E.iSide = 0 THEN E.DrAcctID ELSE E.CrAcctID END,
        CASE WHEN E.iSide = 0 THEN E.CrAcctID ELSE E.DrAcctID END, G.InvObjectID, CASE WHEN E.iSide = 0 THEN E.Amt ELSE 0 END,
        CASE WHEN E.iSide = 1 THEN E.Amt ELSE 0 END, G.JobID, G.CostID, G.ACode1ID, G.ACode2ID, G.ACode3ID, G.ACode4ID, G.ACode5ID, G.MemoVN, E.iRow, G.OrglID,
        CASE WHEN E.iSide = 0 THEN E.OAmt ELSE 0 END, CASE WHEN E.iSide = 1 THEN E.OAmt ELSE 0 END
    FROM (SELECT P.*, S.iSide FROM (
            SELECT MRowID, iRow, CASE WHEN F = 1 THEN DebtAcctID ELSE SaleAcctID END AS DrAcctID,
                CASE WHEN F = 1 THEN SaleAcctID ELSE DebtAcctID END AS CrAcctID, BaseAmtBefDisc AS Amt, OrglAmtBefDisc AS OAmt FROM #GJ
            UNION ALL SELECT MRowID, iRow, CASE WHEN F = 1 THEN DiscAcctID ELSE DebtAcctID END, CASE WHEN F = 1 THEN DebtAcctID ELSE DiscAcctID END,
                BaseAmtDisc, OrglAmtDisc FROM #GJ
            UNION ALL SELECT MRowID, iRow, CASE WHEN F = 1 THEN DebtAcctID ELSE VATAcctID END, CASE WHEN F = 1 THEN VATAcctID ELSE DebtAcctID END,
                BaseAmtVAT, OrglAmtVAT FROM #GJ
            UNION ALL SELECT MRowID, iRow, CASE WHEN F = 1 THEN CostAcctID ELSE InvAcctID END, CASE WHEN F = 1 THEN InvAcctID ELSE CostAcctID END,
                AmtCost, AmtCost FROM #GJ) P
        CROSS JOIN (SELECT 0 AS iSide UNION ALL SELECT 1) S) E
        INNER JOIN SI_tblSellingItem G ON G.MRowID = E.MRowID
    WHERE E.Amt <> 0 AND ISNULL(E.DrAcctID, '') <> '' AND ISNULL(E.CrAcctID, '') <> ''
        AND EXISTS (SELECT 1 FROM GJ_tblJournalEntry J WHERE J.MRowID = E.MRowID)
    EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
-- How far each order is delivered, deliveries less returns: iSODue 0 nothing, 1 in part, 9 in full.
CREATE PROCEDURE SI_spSellingOrder_Status
AS
BEGIN
    UPDATE SI_tblSellingOrder SET iSODue = CASE
        WHEN NOT EXISTS (SELECT 1 FROM SI_tblSellingItemDetail D WHERE D.SOMRowID = SI_tblSellingOrder.MRowID) THEN 0
        WHEN EXISTS (SELECT 1 FROM SI_tblSellingOrderDetail O WHERE O.MRowID = SI_tblSellingOrder.MRowID
            AND O.InvQty > (SELECT ISNULL(SUM(CASE WHEN G.IsST = 1 THEN -D.InvQty ELSE D.InvQty END), 0)
                FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem G ON G.MRowID = D.MRowID WHERE D.SODRowID = O.RowID)) THEN 1
        ELSE 9 END
    UPDATE SI_tblSellingOrder SET IsClosed = 1 WHERE iSODue = 9 AND EXISTS (SELECT 1 FROM SI_tblSetup WHERE IsActive = 1 AND IsSOAutoClose = 1)
END
GO
CREATE PROCEDURE SI_spSellingItem_Del @MRowID nvarchar(50)
AS
BEGIN
    EXEC SI_spSellingItem_Post @MRowID, NULL, NULL, 0
    DELETE FROM DM_tblDebtList WHERE DebtID = @MRowID
    DELETE FROM SI_tblSellingItemDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingItem WHERE MRowID = @MRowID
    EXEC SI_spSellingOrder_Status
END
GO
-- The open lines of the orders picked (AP_tblSessionList, MRowID) as delivery lines: ordered less delivered.
CREATE PROCEDURE SI_spSellingItemDetail_SO @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.MRowID AS SOMRowID, D.RowID AS SODRowID, CONVERT(nvarchar(50), '') AS SIMReturnID,
        CONVERT(nvarchar(50), '') AS SIDReturnID, D.PRowID, S.DocumentID AS SOID, D.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor,
        I.IsSize, I.IsFixedFactor, D.ColorID, D.ItemSize, D.StoreID, CONVERT(nvarchar(50), '') AS LocationID, D.Factor,
        D.InvQty - ISNULL(X.InvQty, 0) AS InvQty, (D.InvQty - ISNULL(X.InvQty, 0)) * D.Factor AS VolQty, D.PkgQty, D.InvUnit, D.VolUnit,
        D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtBefVAT, D.BaseAmtBefVAT, D.OrglAmtVAT,
        D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.ComUnit, D.ComOrglAmt, D.ComBaseAmt, CONVERT(decimal(28, 4), 0) AS InvCost,
        CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS AmtCost, CONVERT(nvarchar(50), ISNULL(I.InvAcctID, '')) AS InvAcctID,
        CONVERT(nvarchar(50), '') AS CostAcctID, CONVERT(nvarchar(50), '') AS SaleAcctID, CONVERT(nvarchar(50), '') AS DiscAcctID, D.Date1,
        D.Date2, D.Remarks, D.iRow, D.iLock
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN (SELECT L.SODRowID, SUM(CASE WHEN G.IsST = 1 THEN -L.InvQty ELSE L.InvQty END) AS InvQty FROM SI_tblSellingItemDetail L
            INNER JOIN SI_tblSellingItem G ON G.MRowID = L.MRowID GROUP BY L.SODRowID) X ON X.SODRowID = D.RowID
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID') AND D.InvQty > ISNULL(X.InvQty, 0)
    ORDER BY S.DocumentDate, S.DocumentID, D.iRow
GO
-- The open lines of the order numbered @SOID.
CREATE PROCEDURE SI_spSellingItemDetail_SOID @SOID nvarchar(50)
AS
BEGIN
    DECLARE @SessionID nvarchar(50)
    SET @SessionID = CONVERT(nvarchar(50), NEWID())
    INSERT INTO AP_tblSessionList (SessionID, CFID, CodeID) SELECT @SessionID, 'MRowID', MRowID FROM SI_tblSellingOrder WHERE DocumentID = @SOID
    EXEC SI_spSellingItemDetail_SO @SessionID
    DELETE FROM AP_tblSessionList WHERE SessionID = @SessionID
END
GO
-- The lines of the deliveries picked (AP_tblSessionList, MRowID) as return lines: delivered less already returned.
CREATE PROCEDURE SI_spSellingItemDetail_SI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.SOMRowID, D.SODRowID, D.MRowID AS SIMReturnID, D.RowID AS SIDReturnID, D.PRowID,
        S.DocumentID AS SIID, D.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.ColorID, D.ItemSize,
        D.StoreID, D.LocationID, D.Factor, D.InvQty - ISNULL(R.InvQty, 0) AS InvQty, (D.InvQty - ISNULL(R.InvQty, 0)) * D.Factor AS VolQty,
        D.PkgQty, D.InvUnit, D.VolUnit, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtBefVAT,
        D.BaseAmtBefVAT, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.ComUnit, D.ComOrglAmt, D.ComBaseAmt, D.InvCost,
        D.VolCost, D.AmtCost, D.InvAcctID, D.CostAcctID, D.SaleAcctID, D.DiscAcctID, D.Remarks, D.iRow, D.iLock
    FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem S ON S.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN (SELECT SIDReturnID, SUM(InvQty) AS InvQty FROM SI_tblSellingItemDetail GROUP BY SIDReturnID) R ON R.SIDReturnID = D.RowID
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID') AND D.InvQty > ISNULL(R.InvQty, 0)
    ORDER BY S.DocumentDate, S.DocumentID, D.iRow
GO
-- The lines of the stock issue request numbered @ISID for the customer (IV_tblIERequired) as delivery lines.
CREATE PROCEDURE SI_spSellingItemDetail_ISID @TransID nvarchar(50), @ISID nvarchar(50), @ObjectID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, R.MRowID AS IRSMRowID, D.SOMRowID, CONVERT(nvarchar(50), '') AS SODRowID,
        CONVERT(nvarchar(50), '') AS SIMReturnID, CONVERT(nvarchar(50), '') AS SIDReturnID, CONVERT(nvarchar(50), '') AS PRowID, D.ItemID,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.ColorID, D.ItemSize, D.StoreID,
        CONVERT(nvarchar(50), '') AS LocationID, D.Factor, D.InvQty, D.VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty,
        CONVERT(decimal(28, 4), 0) AS InvUnit, CONVERT(decimal(28, 4), 0) AS VolUnit, CONVERT(decimal(28, 4), 0) AS OrglAmtBefDisc,
        CONVERT(decimal(28, 4), 0) AS BaseAmtBefDisc, CONVERT(decimal(28, 4), 0) AS DiscPercent, CONVERT(decimal(28, 4), 0) AS OrglAmtDisc,
        CONVERT(decimal(28, 4), 0) AS BaseAmtDisc, CONVERT(nvarchar(50), ISNULL(I.OutVATID, '')) AS VATID,
        CONVERT(decimal(28, 4), 0) AS OrglAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS OrglAmtVAT,
        CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, CONVERT(decimal(28, 4), 0) AS OrglAmtAftVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtAftVAT,
        CONVERT(decimal(28, 4), 0) AS ComUnit, CONVERT(decimal(28, 4), 0) AS ComOrglAmt, CONVERT(decimal(28, 4), 0) AS ComBaseAmt,
        CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS AmtCost,
        CONVERT(nvarchar(50), ISNULL(I.InvAcctID, '')) AS InvAcctID, CONVERT(nvarchar(50), '') AS CostAcctID, CONVERT(nvarchar(50), '') AS SaleAcctID,
        CONVERT(nvarchar(50), '') AS DiscAcctID, D.Remarks, D.iRow, CONVERT(tinyint, 0) AS iLock
    FROM IV_tblIERequiredDetail D INNER JOIN IV_tblIERequired R ON R.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (R.DocumentID = @ISID) AND (R.ObjectID = @ObjectID) AND (R.IVTransID = @TransID OR ISNULL(R.IVTransID, '') = '')
    ORDER BY D.iRow
GO
-- The staged lines (@SessionID) that take an order line past its quantity, with what the order allows (its quantity
-- and ScopePer % more) less all delivered: InvQtyDiff below 0 when even that is passed.
CREATE PROCEDURE SI_spSellingItem_OverPO @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT S.DocumentID AS SOID, O.ItemID, I.ItemName, O.InvQty AS InvQtySO, X.InvQty AS InvQtySI,
        O.InvQty * (1 + O.ScopePer / 100) - X.InvQty AS InvQtyDiff
    FROM SI_tblSellingOrderDetail O INNER JOIN SI_tblSellingOrder S ON S.MRowID = O.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = O.ItemID
        INNER JOIN (SELECT SODRowID, SUM(InvQty) AS InvQty FROM (
            SELECT L.SODRowID, CASE WHEN G.IsST = 1 THEN -L.InvQty ELSE L.InvQty END AS InvQty FROM SI_tblSellingItemDetail L
                INNER JOIN SI_tblSellingItem G ON G.MRowID = L.MRowID WHERE L.MRowID <> @MRowID
            UNION ALL SELECT SODRowID, InvQty FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID) A GROUP BY SODRowID) X ON X.SODRowID = O.RowID
    WHERE X.InvQty > O.InvQty AND O.RowID IN (SELECT SODRowID FROM SI_tblSellingDetailTmp WHERE SessionID = @SessionID)
GO
-- Invoices (SV) over deliveries made without one (IsNoneVAT): the deliveries invoiced (IsHadSV) and their item lines;
-- a saved invoice posts its VAT (SI_spSellingInvoice_Post), a deleted one takes its entry and debt away.
CREATE TABLE SI_tblSellingInvoiceDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    SIMRowID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    MemoVN nvarchar(500) NULL,
    BaseAmt decimal(28, 4) NULL,
    iRow int NULL
)
GO
CREATE TABLE SI_tblSellingInvoiceItemTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    SIMRowID nvarchar(50) NULL,
    ItemName nvarchar(250) NULL,
    VATID nvarchar(50) NULL,
    BaseAmtBefDisc decimal(28, 4) NULL,
    BaseAmtDisc decimal(28, 4) NULL,
    BaseAmtBefVAT decimal(28, 4) NULL,
    BaseAmtVAT decimal(28, 4) NULL,
    BaseAmtAftVAT decimal(28, 4) NULL,
    OrglAmtBefVAT decimal(28, 4) NULL,
    OrglAmtVAT decimal(28, 4) NULL,
    OrglAmtAftVAT decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE SI_spSellingInvoiceDetailTmp_Save @RowID nvarchar(50), @MRowID nvarchar(50), @SIMRowID nvarchar(50), @DocumentID nvarchar(50),
    @DocumentDate datetime, @MemoVN nvarchar(500), @BaseAmt decimal(28, 4), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingInvoiceDetailTmp (SessionID, RowID, MRowID, SIMRowID, DocumentID, DocumentDate, MemoVN, BaseAmt, iRow)
    VALUES (@SessionID, @RowID, @MRowID, @SIMRowID, @DocumentID, @DocumentDate, @MemoVN, @BaseAmt, @iRow)
GO
CREATE PROCEDURE SI_spSellingInvoiceItemTmp_Save @RowID nvarchar(50), @MRowID nvarchar(50), @SIMRowID nvarchar(50), @ItemName nvarchar(250),
    @VATID nvarchar(50), @BaseAmtBefDisc decimal(28, 4), @BaseAmtDisc decimal(28, 4), @BaseAmtBefVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4),
    @BaseAmtAftVAT decimal(28, 4), @OrglAmtBefVAT decimal(28, 4), @OrglAmtVAT decimal(28, 4), @OrglAmtAftVAT decimal(28, 4),
    @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingInvoiceItemTmp (SessionID, RowID, MRowID, SIMRowID, ItemName, VATID, BaseAmtBefDisc, BaseAmtDisc, BaseAmtBefVAT,
        BaseAmtVAT, BaseAmtAftVAT, OrglAmtBefVAT, OrglAmtVAT, OrglAmtAftVAT, Remarks, iRow)
    VALUES (@SessionID, @RowID, @MRowID, @SIMRowID, @ItemName, @VATID, @BaseAmtBefDisc, @BaseAmtDisc, @BaseAmtBefVAT, @BaseAmtVAT,
        @BaseAmtAftVAT, @OrglAmtBefVAT, @OrglAmtVAT, @OrglAmtAftVAT, @Remarks, @iRow)
GO
CREATE PROCEDURE SI_spSellingInvoice_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @DebtDate datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @ProfileID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50),
    @InvObjectID nvarchar(50), @OrglID nvarchar(10), @OrglRate decimal(28, 4), @DebtAcctID nvarchar(50), @VATAcctID nvarchar(50),
    @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50), @ACode4ID nvarchar(50),
    @ACode5ID nvarchar(50), @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvValue decimal(28, 4),
    @InvDate datetime, @InvName nvarchar(250), @InvAddress nvarchar(500), @TaxCode nvarchar(50), @InvBuyer nvarchar(250),
    @InvRemarks nvarchar(500), @InvMode nvarchar(50), @CusNationID nvarchar(50), @CusNumber nvarchar(50), @CusDate datetime,
    @CusContract nvarchar(50), @CusItem nvarchar(50), @CusTruck nvarchar(50), @iData tinyint, @iApp tinyint, @TransID nvarchar(50),
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingInvoice WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingInvoice (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingInvoice SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
        DebtDate = @DebtDate, PeriodID = CONVERT(nvarchar(7), @DocumentDate, 111), TransID = @TransID, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ProfileID = @ProfileID, BranchID = @BranchID, ObjectID = @ObjectID, InvObjectID = @InvObjectID, OrglID = @OrglID, OrglRate = @OrglRate,
        DebtAcctID = @DebtAcctID, VATAcctID = @VATAcctID, JobID = @JobID, CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID,
        ACode3ID = @ACode3ID, ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, InvForm = @InvForm, InvCode = @InvCode, InvSeri = @InvSeri,
        InvNo = @InvNo, InvValue = @InvValue, InvDate = @InvDate, InvName = @InvName, InvAddress = @InvAddress, TaxCode = @TaxCode,
        InvBuyer = @InvBuyer, InvRemarks = @InvRemarks, InvMode = @InvMode, CusNationID = @CusNationID, CusNumber = @CusNumber,
        CusDate = @CusDate, CusContract = @CusContract, CusItem = @CusItem, CusTruck = @CusTruck, iData = @iData, iApp = @iApp,
        AutomaticText = @AutomaticText
    WHERE MRowID = @MRowID
    UPDATE SI_tblSellingItem SET IsHadSV = 0 WHERE MRowID IN (SELECT SIMRowID FROM SI_tblSellingInvoiceDetail WHERE MRowID = @MRowID)
    DELETE FROM SI_tblSellingInvoiceDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingInvoiceDetail (RowID, MRowID, SIMRowID, DocumentID, DocumentDate, MemoVN, BaseAmt, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SIMRowID, DocumentID, DocumentDate, MemoVN, ISNULL(BaseAmt, 0), ISNULL(iRow, 0)
    FROM SI_tblSellingInvoiceDetailTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblSellingInvoiceItem WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingInvoiceItem (RowID, MRowID, SIMRowID, ItemName, VATID, BaseAmtBefDisc, BaseAmtDisc, BaseAmtBefVAT, BaseAmtVAT,
        BaseAmtAftVAT, OrglAmtBefVAT, OrglAmtVAT, OrglAmtAftVAT, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, SIMRowID, ItemName, VATID, ISNULL(BaseAmtBefDisc, 0), ISNULL(BaseAmtDisc, 0),
        ISNULL(BaseAmtBefVAT, 0), ISNULL(BaseAmtVAT, 0), ISNULL(BaseAmtAftVAT, 0), ISNULL(OrglAmtBefVAT, 0), ISNULL(OrglAmtVAT, 0),
        ISNULL(OrglAmtAftVAT, 0), Remarks, ISNULL(iRow, 0)
    FROM SI_tblSellingInvoiceItemTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblSellingInvoiceDetailTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblSellingInvoiceItemTmp WHERE SessionID = @SessionID
    UPDATE SI_tblSellingItem SET IsHadSV = 1 WHERE MRowID IN (SELECT SIMRowID FROM SI_tblSellingInvoiceDetail WHERE MRowID = @MRowID)
    EXEC SI_spSellingInvoice_Post @MRowID, @DocumentDate, @DocumentDate
END
GO
CREATE PROCEDURE SI_spSellingInvoice_Del @MRowID nvarchar(50)
AS
BEGIN
    UPDATE SI_tblSellingItem SET IsHadSV = 0 WHERE MRowID IN (SELECT SIMRowID FROM SI_tblSellingInvoiceDetail WHERE MRowID = @MRowID)
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE DebtID = @MRowID
    DELETE FROM SI_tblSellingInvoiceItem WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingInvoiceDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingInvoice WHERE MRowID = @MRowID
END
GO
-- The deliveries picked (AP_tblSessionList, MRowID) as invoice lines, and their goods by item and VAT rate.
CREATE PROCEDURE SI_spSellingInvoiceDetail_SI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, G.MRowID AS SIMRowID, G.DocumentID, G.DocumentDate,
        G.MemoVN, (SELECT ISNULL(SUM(D.BaseAmtAftVAT), 0) FROM SI_tblSellingItemDetail D WHERE D.MRowID = G.MRowID) AS BaseAmt,
        CONVERT(int, 0) AS iRow
    FROM SI_tblSellingItem G
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentDate, G.DocumentID
GO
CREATE PROCEDURE SI_spSellingInvoiceItem_SI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, D.MRowID AS SIMRowID, I.ItemName, D.VATID,
        SUM(D.BaseAmtBefDisc) AS BaseAmtBefDisc, SUM(D.BaseAmtDisc) AS BaseAmtDisc, SUM(D.BaseAmtBefVAT) AS BaseAmtBefVAT,
        SUM(D.BaseAmtVAT) AS BaseAmtVAT, SUM(D.BaseAmtAftVAT) AS BaseAmtAftVAT, SUM(D.OrglAmtBefVAT) AS OrglAmtBefVAT,
        SUM(D.OrglAmtVAT) AS OrglAmtVAT, SUM(D.OrglAmtAftVAT) AS OrglAmtAftVAT, CONVERT(nvarchar(500), '') AS Remarks, CONVERT(int, 0) AS iRow
    FROM SI_tblSellingItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    GROUP BY D.MRowID, I.ItemName, D.VATID
    ORDER BY D.MRowID, I.ItemName
GO

------------------------------------------------------------------------------------------------------------------------
-- Reports: each fills #rpt (a second table #rpt1) from the saved documents and hands it to SI_spReportOut, which keeps it as the
-- workstation's scratch table z<OutputName><TempName> that the screen then reads.
------------------------------------------------------------------------------------------------------------------------
CREATE PROCEDURE SI_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100), @Source nvarchar(50) = '#rpt'
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM ' + @Source)
END
GO
-- Discount policies (SD) and price lists (SPM, SPS, SPA): their lines staged through SI_fSaveRows, every column of the
-- screen's table a parameter.
CREATE TABLE SI_tblSellingMatrixTmp (
    SessionID nvarchar(50) NOT NULL,
    RecType tinyint NOT NULL DEFAULT 0,
    RowID nvarchar(50) NULL,
    PItemID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ItemGrpID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    InvUnit decimal(28, 4) NULL,
    VolUnit decimal(28, 4) NULL,
    IsVolPrice bit NULL,
    DiscPer decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
-- RecType 0: item lines, 1: item groups, 2: customers.
CREATE PROCEDURE SI_spSellingDiscDetailTmp_Save @RowID nvarchar(50), @MRowID nvarchar(50) = NULL, @ItemID nvarchar(50), @ColorID nvarchar(50),
    @ItemSize int, @InvQty decimal(28, 4), @DiscPer decimal(28, 4), @iRow int, @ItemName nvarchar(250) = NULL,
    @InvUMID nvarchar(50) = NULL, @VolUMID nvarchar(50) = NULL, @iItem tinyint = NULL, @IsColor bit = NULL, @IsSize bit = NULL,
    @IsFixedFactor bit = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingMatrixTmp (SessionID, RecType, RowID, ItemID, ColorID, ItemSize, InvQty, DiscPer, iRow)
    VALUES (@SessionID, 0, @RowID, @ItemID, @ColorID, @ItemSize, @InvQty, @DiscPer, @iRow)
GO
CREATE PROCEDURE SI_spSellingDiscGrpTmp_Save @RowID nvarchar(50), @MRowID nvarchar(50) = NULL, @ItemGrpID nvarchar(50), @DiscPer decimal(28, 4),
    @iRow int, @ItemGrpName nvarchar(250) = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingMatrixTmp (SessionID, RecType, RowID, ItemGrpID, DiscPer, iRow) VALUES (@SessionID, 1, @RowID, @ItemGrpID, @DiscPer, @iRow)
GO
CREATE PROCEDURE SI_spSellingDiscObjTmp_Save @RowID nvarchar(50), @MRowID nvarchar(50) = NULL, @ObjectID nvarchar(50), @iRow int = 0,
    @ObjectName nvarchar(250) = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingMatrixTmp (SessionID, RecType, RowID, ObjectID, iRow) VALUES (@SessionID, 2, @RowID, @ObjectID, @iRow)
GO
CREATE PROCEDURE SI_spSellingDisc_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @Date1 datetime, @Date2 datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @SPMID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @iApp tinyint,
    @IsLocked bit, @CreatorID nvarchar(50), @iSave tinyint = NULL, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingDisc WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingDisc (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingDisc SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, Date1 = @Date1, Date2 = @Date2, MemoVN = @MemoVN,
        MemoEG = @MemoEG, SPMID = @SPMID, BranchID = @BranchID, TransID = @TransID, iApp = @iApp, IsLocked = @IsLocked
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingDiscDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingDiscDetail (RowID, MRowID, ItemID, ColorID, ItemSize, InvQty, DiscPer, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ItemID, ISNULL(ColorID, 'ZZZ'), ISNULL(ItemSize, 0), ISNULL(InvQty, 0),
        ISNULL(DiscPer, 0), ISNULL(iRow, 0)
    FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID AND RecType = 0 AND ISNULL(ItemID, '') <> ''
    DELETE FROM SI_tblSellingDiscGrp WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingDiscGrp (RowID, MRowID, ItemGrpID, DiscPer, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ItemGrpID, ISNULL(DiscPer, 0), ISNULL(iRow, 0)
    FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID AND RecType = 1 AND ISNULL(ItemGrpID, '') <> ''
    DELETE FROM SI_tblSellingDiscObj WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingDiscObj (RowID, MRowID, ObjectID, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ObjectID, ISNULL(iRow, 0)
    FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID AND RecType = 2 AND ISNULL(ObjectID, '') <> ''
    DELETE FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingDisc_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblSellingDiscDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingDiscGrp WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingDiscObj WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingDisc WHERE MRowID = @MRowID
END
GO
-- The discount % for a sale (SellDisc): of the policies of the branch in force on @Date for the customer (or for
-- everyone, with no customer listed), the item line with the largest quantity tier reached, else the item's group;
-- the latest policy first.
CREATE PROCEDURE SI_spSellingDisc_Get @Date datetime, @BranchID nvarchar(50), @ObjectID nvarchar(50), @ItemID nvarchar(50),
    @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4)
AS
    SELECT TOP 1 DiscPer FROM (
        SELECT D.DiscPer, S.DocumentDate, 0 AS iLevel, D.InvQty
        FROM SI_tblSellingDiscDetail D INNER JOIN SI_tblSellingDisc S ON S.MRowID = D.MRowID
        WHERE D.ItemID = @ItemID AND ISNULL(D.ColorID, 'ZZZ') IN ('ZZZ', '', @ColorID) AND D.ItemSize IN (0, @ItemSize)
            AND D.InvQty <= @InvQty AND @Date BETWEEN S.Date1 AND S.Date2 AND S.BranchID = @BranchID AND S.IsLocked = 0
            AND (NOT EXISTS (SELECT 1 FROM SI_tblSellingDiscObj O WHERE O.MRowID = S.MRowID)
                OR EXISTS (SELECT 1 FROM SI_tblSellingDiscObj O WHERE O.MRowID = S.MRowID AND O.ObjectID = @ObjectID))
        UNION ALL
        SELECT G.DiscPer, S.DocumentDate, 1 AS iLevel, 0 AS InvQty
        FROM SI_tblSellingDiscGrp G INNER JOIN SI_tblSellingDisc S ON S.MRowID = G.MRowID
            INNER JOIN CF_tblItemList I ON I.ItemGrpID = G.ItemGrpID AND I.ItemID = @ItemID
        WHERE @Date BETWEEN S.Date1 AND S.Date2 AND S.BranchID = @BranchID AND S.IsLocked = 0
            AND (NOT EXISTS (SELECT 1 FROM SI_tblSellingDiscObj O WHERE O.MRowID = S.MRowID)
                OR EXISTS (SELECT 1 FROM SI_tblSellingDiscObj O WHERE O.MRowID = S.MRowID AND O.ObjectID = @ObjectID))) A
    ORDER BY iLevel, InvQty DESC, DocumentDate DESC
GO
-- Picked items, item groups (AL_frmItemGrpSelected) and customers (AL_frmObjectSelected), all kept in AP_tblItemList.
CREATE PROCEDURE SI_spSellingDiscDetail_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, I.ItemID, CONVERT(nvarchar(50), 'ZZZ') AS ColorID,
        CONVERT(int, 0) AS ItemSize, CONVERT(decimal(28, 4), 0) AS InvQty, CONVERT(decimal(28, 4), 0) AS DiscPer, CONVERT(int, 0) AS iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE (L.SessionID = @SessionID) ORDER BY I.ItemID
GO
CREATE PROCEDURE SI_spSellingDiscGrp_CFG @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, G.ItemGrpID, CONVERT(decimal(28, 4), 0) AS DiscPer,
        CONVERT(int, 0) AS iRow, G.ItemGrpName
    FROM AP_tblItemList L INNER JOIN CF_tblItemGrpList G ON G.ItemGrpID = L.ItemID
    WHERE (L.SessionID = @SessionID) ORDER BY G.ItemGrpID
GO
CREATE PROCEDURE SI_spSellingDiscObj_CFO @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, O.ObjectID, CONVERT(int, 0) AS iRow, O.ObjectName
    FROM AP_tblItemList L INNER JOIN CF_tblObjectList O ON O.ObjectID = L.ItemID
    WHERE (L.SessionID = @SessionID) ORDER BY O.ObjectID
GO
CREATE PROCEDURE SI_spSellingPriceObj_CFO @SessionID nvarchar(50)
AS
    EXEC SI_spSellingDiscObj_CFO @SessionID
GO
CREATE PROCEDURE SI_spSellingPriceDetail_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, CONVERT(nvarchar(50), '') AS PItemID, I.ItemID,
        CONVERT(nvarchar(50), 'ZZZ') AS ColorID, CONVERT(int, 0) AS ItemSize, CONVERT(decimal(28, 4), 0) AS InvQty,
        CONVERT(decimal(28, 4), 0) AS VolQty, CONVERT(decimal(28, 4), 0) AS InvUnit, CONVERT(decimal(28, 4), 0) AS VolUnit,
        CONVERT(bit, 0) AS IsVolPrice, CONVERT(nvarchar(500), '') AS Remarks, CONVERT(int, 0) AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
        I.IsColor, I.IsSize, I.IsFixedFactor
    FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE (L.SessionID = @SessionID) ORDER BY I.ItemID
GO
CREATE PROCEDURE SI_spSellingPriceDetailTmp_Save @SRowID nvarchar(50), @PItemID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50),
    @ItemSize int, @InvQty decimal(28, 4), @VolQty decimal(28, 4), @InvUnit decimal(28, 4), @VolUnit decimal(28, 4), @IsVolPrice bit,
    @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingMatrixTmp (SessionID, RecType, RowID, PItemID, ItemID, ColorID, ItemSize, InvQty, VolQty, InvUnit, VolUnit, IsVolPrice,
        Remarks, iRow)
    VALUES (@SessionID, 0, @SRowID, @PItemID, @ItemID, @ColorID, @ItemSize, @InvQty, @VolQty, @InvUnit, @VolUnit, @IsVolPrice, @Remarks, @iRow)
GO
CREATE PROCEDURE SI_spSellingPriceObjTmp_Save @SRowID nvarchar(50), @ObjectID nvarchar(50), @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingMatrixTmp (SessionID, RecType, RowID, ObjectID) VALUES (@SessionID, 2, @SRowID, @ObjectID)
GO
CREATE PROCEDURE SI_spSellingPrice_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @Date1 datetime, @Date2 datetime,
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @OrglID nvarchar(10), @SPMID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50),
    @iApp tinyint, @IsLocked bit, @CreatorID nvarchar(50), @iSave tinyint = NULL, @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingPrice WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingPrice (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingPrice SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, Date1 = @Date1, Date2 = @Date2, MemoVN = @MemoVN,
        MemoEG = @MemoEG, OrglID = @OrglID, SPMID = @SPMID, BranchID = @BranchID, TransID = @TransID, iApp = @iApp, IsLocked = @IsLocked
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingPriceDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingPriceDetail (RowID, MRowID, PItemID, ItemID, ColorID, ItemSize, InvQty, VolQty, InvUnit, VolUnit, IsVolPrice, Remarks, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ISNULL(PItemID, ''), ItemID, ISNULL(ColorID, 'ZZZ'), ISNULL(ItemSize, 0),
        ISNULL(InvQty, 0), ISNULL(VolQty, 0), ISNULL(InvUnit, 0), ISNULL(VolUnit, 0), ISNULL(IsVolPrice, 0), Remarks, ISNULL(iRow, 0)
    FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID AND RecType = 0 AND ISNULL(ItemID, '') <> ''
    DELETE FROM SI_tblSellingPriceObj WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingPriceObj (RowID, MRowID, ObjectID, iRow)
    SELECT ISNULL(RowID, CONVERT(nvarchar(50), NEWID())), @MRowID, ObjectID, ISNULL(iRow, 0)
    FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID AND RecType = 2 AND ISNULL(ObjectID, '') <> ''
    DELETE FROM SI_tblSellingMatrixTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingPrice_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblSellingPriceDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingPriceObj WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingPrice WHERE MRowID = @MRowID
END
GO
-- The price for a sale (SellPrice): of the price lists of the branch and currency in force on @Date, a list naming
-- the customer before a standard list (SPS, or one with no customer listed), then the largest quantity tier reached
-- and the latest list. _Get2 prices a processing (@PItemID) of the item (SPA).
CREATE PROCEDURE SI_spSellingPrice_Get2 @Date datetime, @BranchID nvarchar(50), @OrglID nvarchar(10), @ObjectID nvarchar(50),
    @PItemID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4)
AS
    SELECT TOP 1 D.InvUnit, D.VolUnit, D.IsVolPrice
    FROM SI_tblSellingPriceDetail D INNER JOIN SI_tblSellingPrice S ON S.MRowID = D.MRowID
    WHERE ISNULL(D.PItemID, '') = ISNULL(@PItemID, '') AND D.ItemID = @ItemID AND ISNULL(D.ColorID, 'ZZZ') IN ('ZZZ', '', @ColorID)
        AND D.ItemSize IN (0, @ItemSize) AND D.InvQty <= @InvQty AND @Date BETWEEN S.Date1 AND S.Date2
        AND S.BranchID = @BranchID AND ISNULL(S.OrglID, @OrglID) = @OrglID AND S.IsLocked = 0
        AND (S.TransID = 'SPS' OR NOT EXISTS (SELECT 1 FROM SI_tblSellingPriceObj O WHERE O.MRowID = S.MRowID)
            OR EXISTS (SELECT 1 FROM SI_tblSellingPriceObj O WHERE O.MRowID = S.MRowID AND O.ObjectID = @ObjectID))
    ORDER BY CASE WHEN EXISTS (SELECT 1 FROM SI_tblSellingPriceObj O WHERE O.MRowID = S.MRowID AND O.ObjectID = @ObjectID) THEN 0 ELSE 1 END,
        D.InvQty DESC, S.DocumentDate DESC
GO
CREATE PROCEDURE SI_spSellingPrice_Get1 @Date datetime, @BranchID nvarchar(50), @OrglID nvarchar(10), @ObjectID nvarchar(50), @ItemID nvarchar(50),
    @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4)
AS
    EXEC SI_spSellingPrice_Get2 @Date, @BranchID, @OrglID, @ObjectID, '', @ItemID, @ColorID, @ItemSize, @InvQty
GO
-- The print of the discount policies (SD) and price lists (SPM, SPS) listed under @SessionID (AP_DocumentList, CFID MRowID): one row
-- a line with its document, in [z<OutputName>_SI_rptSellingDisc] (the item lines, then the item groups') and [..._SI_rptSellingPrice].
CREATE PROCEDURE SI_rptSellingDisc @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.MRowID, S.DocumentID, S.DocumentDate, S.Date1, S.Date2, S.MemoVN, S.SPMID, S.BranchID, S.TransID, D.ItemID, I.ItemName, I.InvUMID,
        CONVERT(nvarchar(50), NULL) AS ItemGrpID, D.ColorID, D.ItemSize, D.InvQty, D.DiscPer, D.iRow
    INTO #rpt
    FROM SI_tblSellingDisc S INNER JOIN SI_tblSellingDiscDetail D ON D.MRowID = S.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY S.DocumentID, D.iRow
    INSERT INTO #rpt SELECT S.MRowID, S.DocumentID, S.DocumentDate, S.Date1, S.Date2, S.MemoVN, S.SPMID, S.BranchID, S.TransID, NULL, G.ItemGrpName,
        NULL, D.ItemGrpID, NULL, 0, 0, D.DiscPer, D.iRow
    FROM SI_tblSellingDisc S INNER JOIN SI_tblSellingDiscGrp D ON D.MRowID = S.MRowID LEFT JOIN CF_tblItemGrpList G ON G.ItemGrpID = D.ItemGrpID
    WHERE S.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY S.DocumentID, D.iRow
    EXEC SI_spReportOut @OutputName, '_SI_rptSellingDisc'
END
GO
CREATE PROCEDURE SI_rptSellingPrice @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.MRowID, S.DocumentID, S.DocumentDate, S.Date1, S.Date2, S.MemoVN, S.OrglID, S.SPMID, S.BranchID, S.TransID, D.ItemID, I.ItemName,
        I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit, D.VolUnit, D.IsVolPrice, D.Remarks, D.iRow
    INTO #rpt
    FROM SI_tblSellingPrice S INNER JOIN SI_tblSellingPriceDetail D ON D.MRowID = S.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY S.DocumentID, D.iRow
    EXEC SI_spReportOut @OutputName, '_SI_rptSellingPrice'
END
GO
-- Delivery and return lines with their document, customer and item, for the reports: quantities and amounts signed
-- (a return takes off what was sold, iSign -1). A report's branches are those saved under its session.
CREATE VIEW SI_vwSellingLine
AS
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.PeriodID, G.TransID, G.BranchID, G.ObjectID, O.ObjectName, O.IsOversea,
        G.InvObjectID, G.SalesmanID, G.CreatorID, G.iData, G.IsST, G.InvNo, G.InvDate, G.OrglID, G.MemoVN,
        CASE WHEN G.IsST = 1 THEN -1 ELSE 1 END AS iSign, D.RowID, D.SOMRowID, D.SODRowID, D.ItemID, I.ItemName, I.ItemGrpID, I.InvUMID,
        D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.InvUnit, D.BaseAmtBefDisc, D.BaseAmtDisc, D.BaseAmtBefVAT, D.BaseAmtVAT,
        D.BaseAmtAftVAT, D.ComBaseAmt, D.AmtCost
    FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem G ON G.MRowID = D.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
GO
-- The lines a sales report takes: in the session's branches, the dates, the book (@iData 2: the financial book only)
-- and the customer, item, item group (session 'ItemGrpID', when saved), salesman and creator patterns.
CREATE FUNCTION SI_ftSellingLine (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @ObjectID nvarchar(50),
    @ItemID nvarchar(50), @SalesmanID nvarchar(50), @CreatorID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT L.* FROM SI_vwSellingLine L
    WHERE L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND L.DocumentDate >= @Date1 AND L.DocumentDate < DATEADD(day, 1, @Date2) AND (ISNULL(@iData, 1) <> 2 OR L.iData > 0)
        AND ISNULL(L.ObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%')
        AND ISNULL(L.SalesmanID, '') LIKE ISNULL(@SalesmanID, '%') AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID') OR ISNULL(L.ItemGrpID, '') = ''
            OR L.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
)
GO
-- SIY11: the sales journal, one row a delivery.
CREATE PROCEDURE SI_rptSellingJournal @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @CusObjectID nvarchar(50) = '%',
    @InvObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.MRowID, L.DocumentDate, L.DocumentID, L.TransID, L.InvNo, L.InvDate, L.ObjectID, L.ObjectName, L.InvObjectID, L.SalesmanID,
        L.MemoVN, SUM(L.BaseAmtBefDisc) AS BaseAmtBefDisc, SUM(L.BaseAmtDisc) AS BaseAmtDisc, SUM(L.BaseAmtBefVAT) AS BaseAmtBefVAT,
        SUM(L.BaseAmtVAT) AS BaseAmtVAT, SUM(L.BaseAmtAftVAT) AS BaseAmtAftVAT
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @CusObjectID, '%', @SalesmanID, @CreatorID) L
    WHERE L.IsST = 0 AND ISNULL(L.InvObjectID, '') LIKE ISNULL(@InvObjectID, '%')
    GROUP BY L.MRowID, L.DocumentDate, L.DocumentID, L.TransID, L.InvNo, L.InvDate, L.ObjectID, L.ObjectName, L.InvObjectID, L.SalesmanID, L.MemoVN
    ORDER BY L.DocumentDate, L.DocumentID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingJournal'
END
GO
-- SIY12, SIY16: the lines sold (or returned), for all customers, domestic (@iOption 2) or oversea (3) ones.
CREATE PROCEDURE SI_rptSellingDetail @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%',
    @ObjectID nvarchar(50) = '%', @SaleManID nvarchar(50) = '%', @UserID nvarchar(50) = '%', @iData tinyint = 1, @iOption tinyint = 1,
    @OutputName nvarchar(100), @IsST bit = 0, @TempName nvarchar(100) = '_SI_tmpSellingDetail'
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.TransID, L.InvNo, L.ObjectID, L.ObjectName, L.SalesmanID, L.ItemID, L.ItemName, L.InvUMID,
        L.ColorID, L.ItemSize, L.StoreID, L.InvQty, L.InvUnit, L.BaseAmtBefDisc, L.BaseAmtDisc, L.BaseAmtBefVAT, L.BaseAmtVAT, L.BaseAmtAftVAT,
        L.AmtCost, L.BaseAmtBefVAT - L.AmtCost AS BaseAmtProfit
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @SaleManID, @UserID) L
    WHERE L.IsST = @IsST AND (ISNULL(@iOption, 1) = 1 OR L.IsOversea = CASE WHEN @iOption = 3 THEN 1 ELSE 0 END)
    ORDER BY L.DocumentDate, L.DocumentID, L.ItemID
    EXEC SI_spReportOut @OutputName, @TempName
END
GO
CREATE PROCEDURE SI_rptSellingReturn @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%',
    @ObjectID nvarchar(50) = '%', @SaleManID nvarchar(50) = '%', @iData tinyint = 1, @iOption tinyint = 1, @OutputName nvarchar(100)
AS
    EXEC SI_rptSellingDetail @SessionID, @Date1, @Date2, @ItemID, @ObjectID, @SaleManID, '%', @iData, @iOption, @OutputName, 1, '_SI_tmpSellingReturn'
GO
-- SIY13: sold, returned and net by item.
CREATE PROCEDURE SI_rptSellingSum @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%',
    @ObjectID nvarchar(50) = '%', @SaleManID nvarchar(50) = '%', @UserID nvarchar(50) = '%', @iData tinyint = 1, @iOption tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, SUM(CASE WHEN L.IsST = 0 THEN L.InvQty ELSE 0 END) AS InvQtySI,
        SUM(CASE WHEN L.IsST = 0 THEN L.BaseAmtBefVAT ELSE 0 END) AS BaseAmtSI, SUM(CASE WHEN L.IsST = 1 THEN L.InvQty ELSE 0 END) AS InvQtyST,
        SUM(CASE WHEN L.IsST = 1 THEN L.BaseAmtBefVAT ELSE 0 END) AS BaseAmtST, SUM(L.iSign * L.InvQty) AS InvQty,
        SUM(L.iSign * L.BaseAmtBefDisc) AS BaseAmtBefDisc, SUM(L.iSign * L.BaseAmtDisc) AS BaseAmtDisc, SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmtBefVAT,
        SUM(L.iSign * L.BaseAmtVAT) AS BaseAmtVAT, SUM(L.iSign * L.BaseAmtAftVAT) AS BaseAmtAftVAT, SUM(L.iSign * L.AmtCost) AS AmtCost
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @SaleManID, @UserID) L
    WHERE (ISNULL(@iOption, 1) = 1 OR L.IsOversea = CASE WHEN @iOption = 3 THEN 1 ELSE 0 END)
    GROUP BY L.ItemID, L.ItemName, L.InvUMID
    ORDER BY L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingSum'
END
GO
-- SIY17: the latest price each customer was sold each item at.
CREATE PROCEDURE SI_rptSellingNearest @SessionID nvarchar(50), @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT ItemID, ItemName, InvUMID, ObjectID, ObjectName, DocumentDate, DocumentID, OrglID, InvQty, InvUnit
    INTO #rpt
    FROM (SELECT L.*, ROW_NUMBER() OVER (PARTITION BY L.ItemID, L.ObjectID ORDER BY L.DocumentDate DESC, L.DocumentID DESC) AS iLast
        FROM SI_ftSellingLine(@SessionID, '19000101', '99981231', @iData, '%', @ItemID, '%', '%') L WHERE L.IsST = 0) A
    WHERE iLast = 1
    ORDER BY ItemID, ObjectID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingNearest'
END
GO
-- SIY18: the average selling price of each item, net of returns.
CREATE PROCEDURE SI_rptSellingAVG @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ObjectID nvarchar(50) = '%',
    @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, SUM(L.iSign * L.InvQty) AS InvQty, SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmt,
        CASE WHEN SUM(L.iSign * L.InvQty) = 0 THEN 0 ELSE SUM(L.iSign * L.BaseAmtBefVAT) / SUM(L.iSign * L.InvQty) END AS InvUnit,
        MIN(CASE WHEN L.IsST = 0 THEN L.InvUnit END) AS InvUnitMin, MAX(CASE WHEN L.IsST = 0 THEN L.InvUnit END) AS InvUnitMax
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, '%', '%') L
    GROUP BY L.ItemID, L.ItemName, L.InvUMID
    ORDER BY L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingAVG'
END
GO
-- SIY90: the commission earned by each salesman on the net sales.
CREATE PROCEDURE SI_rptSellingCom @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @ObjectID nvarchar(50) = '%',
    @SaleManID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.SalesmanID, L.DocumentDate, L.DocumentID, L.ObjectID, L.ObjectName, L.ItemID, L.ItemName, L.iSign * L.InvQty AS InvQty,
        L.iSign * L.BaseAmtBefVAT AS BaseAmtBefVAT, L.iSign * L.ComBaseAmt AS ComBaseAmt
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @SaleManID, '%') L
    ORDER BY L.SalesmanID, L.DocumentDate, L.DocumentID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingCom'
END
GO
-- SIY99: net sales by customer, item, colour and size (sizes @ItemSize1..@ItemSize2 when @IsSize); @iOption 2 by item only.
CREATE PROCEDURE SI_rptSellingAnalysis @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%',
    @ObjectID nvarchar(50) = '%', @SaleManID nvarchar(50) = '%', @ColorID nvarchar(50) = '%', @IsSize bit = 0, @ItemSize1 int = 0,
    @ItemSize2 int = 0, @iData tinyint = 1, @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT CASE WHEN @iOption = 2 THEN '' ELSE L.ObjectID END AS ObjectID, CASE WHEN @iOption = 2 THEN '' ELSE L.ObjectName END AS ObjectName,
        L.ItemID, L.ItemName, L.InvUMID, L.ColorID, L.ItemSize, SUM(L.iSign * L.InvQty) AS InvQty, SUM(L.iSign * L.BaseAmtBefVAT) AS BaseAmt,
        SUM(L.iSign * L.AmtCost) AS AmtCost, SUM(L.iSign * (L.BaseAmtBefVAT - L.AmtCost)) AS BaseAmtProfit
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @SaleManID, '%') L
    WHERE ISNULL(L.ColorID, '') LIKE ISNULL(@ColorID, '%')
        AND (ISNULL(@IsSize, 0) = 0 OR L.ItemSize BETWEEN @ItemSize1 AND @ItemSize2)
    GROUP BY CASE WHEN @iOption = 2 THEN '' ELSE L.ObjectID END, CASE WHEN @iOption = 2 THEN '' ELSE L.ObjectName END, L.ItemID, L.ItemName,
        L.InvUMID, L.ColorID, L.ItemSize
    ORDER BY 1, L.ItemID, L.ColorID, L.ItemSize
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingAnalysis'
END
GO
-- SIY98: net sales by item and the import lots their issues were confirmed from (IV_tblIEConfirmDetail, IVRowID).
CREATE PROCEDURE SI_rptSellingAnalysisIM @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%',
    @ObjectID nvarchar(50) = '%', @SaleManID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.ItemID, L.ItemName, L.InvUMID, ISNULL(C.LotID, '') AS LotID, ISNULL(C.ItemLot, '') AS ItemLot,
        SUM(L.iSign * ISNULL(C.InvQty, L.InvQty)) AS InvQty,
        SUM(L.iSign * CASE WHEN C.InvQty IS NULL OR L.InvQty = 0 THEN L.BaseAmtBefVAT ELSE L.BaseAmtBefVAT * C.InvQty / L.InvQty END) AS BaseAmt
    INTO #rpt
    FROM SI_ftSellingLine(@SessionID, @Date1, @Date2, @iData, @ObjectID, @ItemID, @SaleManID, '%') L
        LEFT JOIN IV_tblIEConfirmDetail C ON C.IVRowID = L.RowID
    GROUP BY L.ItemID, L.ItemName, L.InvUMID, ISNULL(C.LotID, ''), ISNULL(C.ItemLot, '')
    ORDER BY L.ItemID, 4
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingAnalysisIM'
END
GO
-- SIY20: what customers paid on their deliveries: receipt lines (CB_tblPRVoucherDetail) settling a delivery's debt.
CREATE PROCEDURE SI_rptSellingReceipt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @SaleManID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.DocumentDate, V.DocumentID, V.TransID, G.ObjectID, O.ObjectName, G.SalesmanID, G.DocumentID AS SIID, G.DocumentDate AS SIDate,
        (SELECT SUM(D.BaseAmtAftVAT) FROM SI_tblSellingItemDetail D WHERE D.MRowID = G.MRowID) AS BaseAmtSI, R.BaseAmt
    INTO #rpt
    FROM CB_tblPRVoucherDetail R INNER JOIN CB_tblPRVoucher V ON V.MRowID = R.MRowID INNER JOIN SI_tblSellingItem G ON G.MRowID = R.DebtID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE G.IsST = 0 AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND V.DocumentDate >= @Date1 AND V.DocumentDate < DATEADD(day, 1, @Date2) AND (ISNULL(@iData, 1) <> 2 OR V.iData > 0)
        AND ISNULL(G.ObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(G.SalesmanID, '') LIKE ISNULL(@SaleManID, '%')
    ORDER BY V.DocumentDate, V.DocumentID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingReceipt'
END
GO
-- Order lines with their order, customer and item, and what deliveries less returns (InvQtySI, BaseAmtSI) and child
-- orders (InvQtySO) took of them.
CREATE VIEW SI_vwSellingOrderLine
AS
    SELECT S.MRowID, S.DocumentID AS SOID, S.DocumentDate AS SODate, S.TransID, S.BranchID, S.CusObjectID, O.ObjectName, S.InvObjectID,
        S.SalesmanID, S.CreatorID, S.DevPONumber, S.MemoVN, S.IsParentSO, S.IsClosed, S.iSODue, S.iApp, S.SQID, D.RowID AS SODRowID,
        D.SOMRowID AS PSOMRowID, D.SQDRowID, D.ItemID, I.ItemName, I.ItemGrpID, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit,
        D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.ScopePer, D.Date1, D.Date2,
        ISNULL((SELECT SUM(CASE WHEN G.IsST = 1 THEN -L.InvQty ELSE L.InvQty END) FROM SI_tblSellingItemDetail L
            INNER JOIN SI_tblSellingItem G ON G.MRowID = L.MRowID WHERE L.SODRowID = D.RowID), 0) AS InvQtySI,
        ISNULL((SELECT SUM(CASE WHEN G.IsST = 1 THEN -L.BaseAmtAftVAT ELSE L.BaseAmtAftVAT END) FROM SI_tblSellingItemDetail L
            INNER JOIN SI_tblSellingItem G ON G.MRowID = L.MRowID WHERE L.SODRowID = D.RowID), 0) AS BaseAmtSI,
        ISNULL((SELECT SUM(C.InvQty) FROM SI_tblSellingOrderDetail C WHERE C.SODRowID = D.RowID), 0) AS InvQtySO
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
GO
-- The order lines a report takes: the session's branches, orders dated @Date1..@Date2 (or the one numbered @SOID when
-- @iOption is 9, or all of them with @SOID not '%'), the customer, item, salesman and creator patterns.
CREATE FUNCTION SI_ftSellingOrderLine (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50), @iOption tinyint,
    @ObjectID nvarchar(50), @ItemID nvarchar(50), @SalesmanID nvarchar(50), @CreatorID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT L.* FROM SI_vwSellingOrderLine L
    WHERE (ISNULL(@iOption, 0) = 9 AND L.SOID = @SOID)
        OR (ISNULL(@iOption, 0) <> 9 AND L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
            AND L.SODate >= @Date1 AND L.SODate < DATEADD(day, 1, @Date2) AND L.SOID LIKE ISNULL(NULLIF(@SOID, ''), '%')
            AND ISNULL(L.CusObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%')
            AND ISNULL(L.SalesmanID, '') LIKE ISNULL(@SalesmanID, '%') AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%'))
)
GO
-- SIY52: how far the orders are delivered (SOS1) or, for parent orders, taken by their child orders (SOS2); @iOption
-- 2 open orders, 3 closed ones, 9 the order @SOID; @IsBal the lines not yet done only.
CREATE PROCEDURE SI_rptSellingOrderSOS1 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '',
    @CusObjectID nvarchar(50) = '%', @InvObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%',
    @iOption tinyint = 1, @IsBal bit = 0, @OutputName nvarchar(100), @IsParentSO bit = 0
AS
BEGIN
    SELECT L.SOID, L.SODate, L.CusObjectID, L.ObjectName, L.InvObjectID, L.SalesmanID, L.DevPONumber, L.ItemID, L.ItemName, L.InvUMID, L.ColorID,
        L.ItemSize, L.Date1, L.Date2, L.InvQty, L.InvUnit, L.BaseAmtAftVAT, L.InvQtySO, L.InvQtySI, L.BaseAmtSI,
        L.InvQty - CASE WHEN @IsParentSO = 1 THEN L.InvQtySO ELSE L.InvQtySI END AS InvQtyBal, L.iSODue, L.IsClosed
    INTO #rpt
    FROM SI_ftSellingOrderLine(@SessionID, @Date1, @Date2, @SOID, @iOption, @CusObjectID, '%', @SalesmanID, @CreatorID) L
    WHERE ISNULL(L.InvObjectID, '') LIKE ISNULL(@InvObjectID, '%') AND L.IsParentSO = @IsParentSO
        AND (ISNULL(@iOption, 1) NOT IN (2, 3) OR L.IsClosed = CASE WHEN @iOption = 3 THEN 1 ELSE 0 END)
        AND (ISNULL(@IsBal, 0) = 0 OR L.InvQty > CASE WHEN @IsParentSO = 1 THEN L.InvQtySO ELSE L.InvQtySI END)
    ORDER BY L.SODate, L.SOID, L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSOS'
END
GO
CREATE PROCEDURE SI_rptSellingOrderSOS2 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '',
    @CusObjectID nvarchar(50) = '%', @InvObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%',
    @iOption tinyint = 1, @IsBal bit = 0, @OutputName nvarchar(100)
AS
    EXEC SI_rptSellingOrderSOS1 @SessionID, @Date1, @Date2, @SOID, @CusObjectID, @InvObjectID, @SalesmanID, @CreatorID, @iOption, @IsBal, @OutputName, 1
GO
-- SIY53: what production ordered (PM_tblProductionOrderF) and finished (PM_tblProductionFinishedF) for each order line
-- (SOP1) or order (SOP2); @iOption 2 open orders, 3 closed ones, 9 the order @SOID; @IsBal the lines not yet finished.
CREATE PROCEDURE SI_rptSellingOrderSOP1 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '',
    @ObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @IsBal bit = 0,
    @OutputName nvarchar(100), @IsSum bit = 0
AS
BEGIN
    SELECT L.MRowID, L.SOID, L.SODate, L.CusObjectID, L.ObjectName, CASE WHEN @IsSum = 1 THEN '' ELSE L.ItemID END AS ItemID,
        CASE WHEN @IsSum = 1 THEN '' ELSE L.ItemName END AS ItemName, CASE WHEN @IsSum = 1 THEN '' ELSE L.InvUMID END AS InvUMID, L.InvQty,
        ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.SODRowID = L.SODRowID), 0) AS InvQtyPM,
        ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionFinishedF F INNER JOIN PM_tblProductionOrderF P ON P.RowID = F.PMFRowID
            WHERE P.SODRowID = L.SODRowID), 0) AS InvQtyPF, L.InvQtySI
    INTO #rpt1
    FROM SI_ftSellingOrderLine(@SessionID, @Date1, @Date2, @SOID, @iOption, @ObjectID, '%', @SalesmanID, @CreatorID) L
    WHERE ISNULL(@iOption, 1) NOT IN (2, 3) OR L.IsClosed = CASE WHEN @iOption = 3 THEN 1 ELSE 0 END
    SELECT MRowID, SOID, SODate, CusObjectID, ObjectName, ItemID, ItemName, InvUMID, SUM(InvQty) AS InvQty, SUM(InvQtyPM) AS InvQtyPM,
        SUM(InvQtyPF) AS InvQtyPF, SUM(InvQty - InvQtyPF) AS InvQtyBal, SUM(InvQtySI) AS InvQtySI
    INTO #rpt
    FROM #rpt1
    GROUP BY MRowID, SOID, SODate, CusObjectID, ObjectName, ItemID, ItemName, InvUMID
    HAVING ISNULL(@IsBal, 0) = 0 OR SUM(InvQty - InvQtyPF) > 0
    ORDER BY SODate, SOID, ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSOP'
END
GO
CREATE PROCEDURE SI_rptSellingOrderSOP2 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '',
    @ObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @IsBal bit = 0,
    @OutputName nvarchar(100)
AS
    EXEC SI_rptSellingOrderSOP1 @SessionID, @Date1, @Date2, @SOID, @ObjectID, @SalesmanID, @CreatorID, @iOption, @IsBal, @OutputName, 1
GO
-- SIY54: each order line and what was bought (purchase orders), produced and delivered for it; @iOption as SIY53.
CREATE PROCEDURE SI_rptSellingOrderSWS @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '',
    @ObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.SOID, L.SODate, L.ObjectName AS SOObjectName, L.CusObjectID, L.ItemID, L.ItemName, L.InvUMID, L.Date1, L.Date2, L.InvQty,
        ISNULL((SELECT SUM(P.InvQty) FROM PI_tblPurchasingOrderDetail P WHERE P.SODRowID = L.SODRowID), 0) AS InvQtyPO,
        ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.SODRowID = L.SODRowID), 0) AS InvQtyPM,
        L.InvQtySI, L.InvQty - L.InvQtySI AS InvQtyBal
    INTO #rpt
    FROM SI_ftSellingOrderLine(@SessionID, @Date1, @Date2, @SOID, @iOption, @ObjectID, '%', @SalesmanID, @CreatorID) L
    WHERE ISNULL(@iOption, 1) NOT IN (2, 3) OR L.IsClosed = CASE WHEN @iOption = 3 THEN 1 ELSE 0 END
    ORDER BY L.SODate, L.SOID, L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSWS'
END
GO
-- SIY55: closed orders and the quantity left undelivered when they were closed.
CREATE PROCEDURE SI_rptSellingOrderCancel @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @ItemID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.SOID, L.SODate, L.CusObjectID, L.ObjectName, L.SalesmanID, L.ItemID, L.ItemName, L.InvUMID, L.InvQty, L.InvQtySI,
        L.InvQty - L.InvQtySI AS InvQtyCancel, L.InvUnit, (L.InvQty - L.InvQtySI) * L.InvUnit AS BaseAmtCancel
    INTO #rpt
    FROM SI_ftSellingOrderLine(@SessionID, @Date1, @Date2, '', 1, @ObjectID, @ItemID, '%', @CreatorID) L
    WHERE L.IsClosed = 1 AND L.InvQty > L.InvQtySI
    ORDER BY L.SODate, L.SOID, L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderCancel'
END
GO
-- SIY56, SIY57: the open order lines to deliver by @Date (from Date1), IsOverDue when their last day (Date2) is past.
CREATE PROCEDURE SI_rptSellingOrderDue @SessionID nvarchar(50), @Date datetime, @ObjectID nvarchar(50) = '%', @ItemID nvarchar(50) = '%',
    @CreatorID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.SOID, L.SODate, L.CusObjectID, L.ObjectName, L.SalesmanID, L.ItemID, L.ItemName, L.InvUMID, L.Date1, L.Date2, L.InvQty,
        L.InvQtySI, L.InvQty - L.InvQtySI AS InvQtyBal, CONVERT(bit, CASE WHEN L.Date2 < CONVERT(date, @Date) THEN 1 ELSE 0 END) AS IsOverDue,
        DATEDIFF(day, L.Date2, @Date) AS iOverDay
    INTO #rpt
    FROM SI_ftSellingOrderLine(@SessionID, '19000101', @Date, '', 1, @ObjectID, @ItemID, '%', @CreatorID) L
    WHERE L.IsClosed = 0 AND L.InvQty > L.InvQtySI AND L.Date1 < DATEADD(day, 1, @Date)
    ORDER BY L.Date2, L.SOID, L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderDue'
END
GO
-- SIY58: the value of the orders by salesman and order, ordered and delivered; @iOption 2 the orders not fully
-- delivered, whatever their date.
CREATE PROCEDURE SI_rptSellingOrderSales @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @ItemID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.SalesmanID, L.SOID, L.SODate, L.CusObjectID, L.ObjectName, SUM(L.InvQty) AS InvQty, SUM(L.BaseAmtBefVAT) AS BaseAmtBefVAT,
        SUM(L.BaseAmtAftVAT) AS BaseAmtAftVAT, SUM(L.InvQtySI) AS InvQtySI, SUM(L.BaseAmtSI) AS BaseAmtSI,
        SUM(L.BaseAmtAftVAT - L.BaseAmtSI) AS BaseAmtBal
    INTO #rpt
    FROM SI_ftSellingOrderLine(@SessionID, CASE WHEN @iOption = 2 THEN '19000101' ELSE @Date1 END, @Date2, '', 1, @ObjectID, @ItemID,
        @SalesmanID, @CreatorID) L
    WHERE ISNULL(@iOption, 1) <> 2 OR L.iSODue < 9
    GROUP BY L.SalesmanID, L.SOID, L.SODate, L.CusObjectID, L.ObjectName
    ORDER BY L.SalesmanID, L.SODate, L.SOID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSales'
END
GO
-- SIY59: the orders' loan contracts: borrowed in the period (@iOption 1), due in it (2), or orders of the period with
-- none (3).
CREATE PROCEDURE SI_rptBorrowSO @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%', @iOption tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID, O.ObjectName, S.BorrowID, S.BorrowAmt, S.BorrowDate, S.BorrowDue,
        S.BorrowNotes, (SELECT SUM(D.BaseAmtAftVAT) FROM SI_tblSellingOrderDetail D WHERE D.MRowID = S.MRowID) AS BaseAmtSO
    INTO #rpt
    FROM SI_tblSellingOrder S LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID
    WHERE S.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND ISNULL(S.CusObjectID, '') LIKE ISNULL(@ObjectID, '%')
        AND ((@iOption = 1 AND S.IsBorrow = 1 AND S.BorrowDate >= @Date1 AND S.BorrowDate < DATEADD(day, 1, @Date2))
            OR (@iOption = 2 AND S.IsBorrow = 1 AND S.BorrowDue >= @Date1 AND S.BorrowDue < DATEADD(day, 1, @Date2))
            OR (@iOption = 3 AND S.IsBorrow = 0 AND S.DocumentDate >= @Date1 AND S.DocumentDate < DATEADD(day, 1, @Date2)))
    ORDER BY S.DocumentDate, S.DocumentID
    EXEC SI_spReportOut @OutputName, '_SI_rptBorrowSO'
END
GO
-- SIY60: the delivery schedule: open order lines whose delivery days (Date1..Date2) meet the period.
CREATE PROCEDURE SI_rptSellingOrderPlan @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @ItemID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.Date1, L.Date2, L.SOID, L.SODate, L.CusObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, L.InvQty, L.InvQtySI,
        L.InvQty - L.InvQtySI AS InvQtyBal
    INTO #rpt
    FROM SI_ftSellingOrderLine(@SessionID, '19000101', '99981231', '', 1, @ObjectID, @ItemID, '%', @CreatorID) L
    WHERE L.IsClosed = 0 AND L.InvQty > L.InvQtySI AND L.Date1 < DATEADD(day, 1, @Date2) AND L.Date2 >= @Date1
    ORDER BY L.Date1, L.SOID, L.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderPlan'
END
GO
-- The order @SOID for its contract (SOC), the quotation lines it came from (SOR) and the prices in force for its items
-- on its date (SIL).
CREATE PROCEDURE SI_rptSellingOrderSOC @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID, O.ObjectName, O.Address, O.TAXCode, O.Tel, S.PaymentID, S.ContractID,
        S.DevName, S.DevAddress, S.DevPayment, S.OrglID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.InvUnit, D.BaseAmtBefVAT, D.BaseAmtVAT,
        D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks
    INTO #rpt
    FROM SI_tblSellingOrder S INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = S.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.DocumentID = @SOID
    ORDER BY D.iRow
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSOC'
END
GO
CREATE PROCEDURE SI_rptSellingOrderSOR @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, Q.DocumentID AS SQID, Q.DocumentDate AS SQDate, Q.ObjectID, QD.ItemID, I.ItemName, I.InvUMID, QD.InvQty AS InvQtySQ,
        QD.InvUnit AS InvUnitSQ, D.InvQty AS InvQtySO, D.InvUnit AS InvUnitSO, D.BaseAmtAftVAT
    INTO #rpt
    FROM SI_tblSellingOrder S INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = S.MRowID
        INNER JOIN SI_tblSellingQuotationDetail QD ON QD.RowID = D.SQDRowID INNER JOIN SI_tblSellingQuotation Q ON Q.MRowID = QD.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.DocumentID = @SOID
    ORDER BY Q.DocumentID, QD.iRow
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSOR'
END
GO
CREATE PROCEDURE SI_rptSellingOrderSIL @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.InvUnit AS InvUnitSO, P.DocumentID AS SPID, P.TransID, P.Date1,
        P.Date2, PD.InvQty AS InvQtyFrom, PD.InvUnit, PD.VolUnit
    INTO #rpt
    FROM SI_tblSellingOrder S INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = S.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        INNER JOIN SI_tblSellingPriceDetail PD ON PD.ItemID = D.ItemID INNER JOIN SI_tblSellingPrice P ON P.MRowID = PD.MRowID
    WHERE S.DocumentID = @SOID AND S.DocumentDate BETWEEN P.Date1 AND P.Date2 AND P.BranchID = S.BranchID
        AND (P.TransID = 'SPS' OR NOT EXISTS (SELECT 1 FROM SI_tblSellingPriceObj X WHERE X.MRowID = P.MRowID)
            OR EXISTS (SELECT 1 FROM SI_tblSellingPriceObj X WHERE X.MRowID = P.MRowID AND X.ObjectID = S.CusObjectID))
    ORDER BY D.iRow, PD.InvQty
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderSIL'
END
GO
-- The materials the order's products need by their production norms (PM_tblProductionNorm): order quantity times
-- the norm's quantity for one product, a line each product's material (BOMF) and each material's total (BOMM).
CREATE PROCEDURE SI_rptSellingOrderBOM @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, D.ItemID AS FItemID, F.ItemName AS FItemName, D.InvQty AS FInvQty, M.MItemID, I.ItemName AS MItemName,
        I.InvUMID, M.InvQty AS NormQty, D.InvQty * M.InvQty AS InvQty
    INTO #rpt
    FROM SI_tblSellingOrder S INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = S.MRowID
        INNER JOIN PM_tblProductionNorm N ON N.FItemID = D.ItemID AND N.IsLocked = 0 INNER JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID
        LEFT JOIN CF_tblItemList F ON F.ItemID = D.ItemID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE S.DocumentID = @SOID
    ORDER BY D.iRow, M.iRow
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderBOMF'
    SELECT SOID, MItemID, MItemName, InvUMID, SUM(InvQty) AS InvQty INTO #rpt2 FROM #rpt GROUP BY SOID, MItemID, MItemName, InvUMID ORDER BY MItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingOrderBOMM', '#rpt2'
END
GO
-- SIY91: the quotations and how far each line is ordered; SIY92: the orders made from them. @iOption 1: dated in the
-- period, 2: open, 3: ordered in part, 4: closed and dated in the period, 9: the quotation @SQID.
CREATE PROCEDURE SI_rptSellingQuotaSQS @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SQID nvarchar(50) = '',
    @ObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT Q.DocumentID AS SQID, Q.DocumentDate AS SQDate, Q.ObjectID, O.ObjectName, Q.SalesmanID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty,
        D.InvUnit, D.BaseAmtAftVAT, ISNULL((SELECT SUM(X.InvQty) FROM SI_tblSellingOrderDetail X WHERE X.SQDRowID = D.RowID), 0) AS InvQtySO,
        D.InvQty - ISNULL((SELECT SUM(X.InvQty) FROM SI_tblSellingOrderDetail X WHERE X.SQDRowID = D.RowID), 0) AS InvQtyBal, Q.iStatus, Q.IsClosed
    INTO #rpt
    FROM SI_tblSellingQuotationDetail D INNER JOIN SI_tblSellingQuotation Q ON Q.MRowID = D.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = Q.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (ISNULL(@iOption, 0) = 9 AND Q.DocumentID = @SQID)
        OR (ISNULL(@iOption, 0) <> 9 AND Q.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
            AND ((@iOption IN (1, 4) AND Q.DocumentDate >= @Date1 AND Q.DocumentDate < DATEADD(day, 1, @Date2) AND (@iOption = 1 OR Q.IsClosed = 1))
                OR (@iOption = 2 AND Q.IsClosed = 0) OR (@iOption = 3 AND Q.iStatus = 1)) AND ISNULL(Q.ObjectID, '') LIKE ISNULL(@ObjectID, '%')
            AND ISNULL(Q.SalesmanID, '') LIKE ISNULL(@SalesmanID, '%') AND ISNULL(Q.CreatorID, '') LIKE ISNULL(@CreatorID, '%'))
    ORDER BY Q.DocumentDate, Q.DocumentID, D.iRow
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingQuotaSQS'
END
GO
CREATE PROCEDURE SI_rptSellingQuotaSQO @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SQID nvarchar(50) = '',
    @ObjectID nvarchar(50) = '%', @SalesmanID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    SELECT Q.DocumentID AS SQID, Q.DocumentDate AS SQDate, Q.ObjectID, O.ObjectName, S.DocumentID AS SOID, S.DocumentDate AS SODate, X.ItemID,
        I.ItemName, I.InvUMID, D.InvQty AS InvQtySQ, X.InvQty AS InvQtySO, X.InvUnit, X.BaseAmtAftVAT
    INTO #rpt
    FROM SI_tblSellingOrderDetail X INNER JOIN SI_tblSellingOrder S ON S.MRowID = X.MRowID
        INNER JOIN SI_tblSellingQuotationDetail D ON D.RowID = X.SQDRowID INNER JOIN SI_tblSellingQuotation Q ON Q.MRowID = D.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = Q.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = X.ItemID
    WHERE (ISNULL(@iOption, 0) = 9 AND Q.DocumentID = @SQID)
        OR (ISNULL(@iOption, 0) <> 9 AND Q.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
            AND ((@iOption IN (1, 4) AND Q.DocumentDate >= @Date1 AND Q.DocumentDate < DATEADD(day, 1, @Date2) AND (@iOption = 1 OR Q.IsClosed = 1))
                OR (@iOption = 2 AND Q.IsClosed = 0) OR (@iOption = 3 AND Q.iStatus = 1)) AND ISNULL(Q.ObjectID, '') LIKE ISNULL(@ObjectID, '%')
            AND ISNULL(Q.SalesmanID, '') LIKE ISNULL(@SalesmanID, '%') AND ISNULL(Q.CreatorID, '') LIKE ISNULL(@CreatorID, '%'))
    ORDER BY Q.DocumentDate, Q.DocumentID, S.DocumentID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingQuotaSQO'
END
GO
-- Sales plans (SP): one a customer and period; its lines staged without their ids.
CREATE TABLE SI_tblSellingPlanTmp (
    SessionID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    Factor decimal(28, 6) NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    InvUnit decimal(28, 4) NULL,
    VolUnit decimal(28, 4) NULL,
    BaseAmt decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE SI_spSellingPlanTmp_Save @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @Factor decimal(28, 6),
    @InvQty decimal(28, 4), @VolQty decimal(28, 4), @InvUnit decimal(28, 4), @VolUnit decimal(28, 4), @BaseAmt decimal(28, 4),
    @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblSellingPlanTmp (SessionID, ItemID, ColorID, ItemSize, Factor, InvQty, VolQty, InvUnit, VolUnit, BaseAmt, Remarks)
    VALUES (@SessionID, @ItemID, @ColorID, @ItemSize, @Factor, @InvQty, @VolQty, @InvUnit, @VolUnit, @BaseAmt, @Remarks)
GO
CREATE PROCEDURE SI_spSellingPlan_Save @MRowID nvarchar(50), @BranchID nvarchar(50), @PeriodID nvarchar(7), @ObjectID nvarchar(50),
    @SalesmanID nvarchar(50), @MemoVN nvarchar(500), @MemoEG nvarchar(500), @iApp tinyint, @CreatorID nvarchar(50), @iSave tinyint = NULL,
    @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblSellingPlan WHERE MRowID = @MRowID)
        INSERT INTO SI_tblSellingPlan (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblSellingPlan SET BranchID = @BranchID, PeriodID = @PeriodID, ObjectID = @ObjectID, SalesmanID = @SalesmanID, MemoVN = @MemoVN,
        MemoEG = @MemoEG, iApp = @iApp
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingPlanDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingPlanDetail (RowID, MRowID, ItemID, ColorID, ItemSize, Factor, InvQty, VolQty, InvUnit, VolUnit, BaseAmt, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, ItemID, ColorID, ISNULL(ItemSize, 0), ISNULL(Factor, 1), ISNULL(InvQty, 0), ISNULL(VolQty, 0),
        ISNULL(InvUnit, 0), ISNULL(VolUnit, 0), ISNULL(BaseAmt, 0), Remarks, 0
    FROM SI_tblSellingPlanTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM SI_tblSellingPlanTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spSellingPlan_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblSellingPlanDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblSellingPlan WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE SI_spSellingPlanDetail_Del @RowID nvarchar(50)
AS
    DELETE FROM SI_tblSellingPlanDetail WHERE RowID = @RowID
GO
-- SIY19: each plan line of the periods against what was sold (net of returns) to its customer by its salesman.
CREATE PROCEDURE SI_rptSellingPlanStatus @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @ObjectID nvarchar(50) = '%',
    @SaleManID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.PeriodID, P.ObjectID, O.ObjectName, P.SalesmanID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty AS InvQtyPlan, D.BaseAmt AS BaseAmtPlan,
        ISNULL((SELECT SUM(L.iSign * L.InvQty) FROM SI_vwSellingLine L WHERE L.PeriodID = P.PeriodID AND L.ObjectID = P.ObjectID AND L.ItemID = D.ItemID
            AND L.BranchID = P.BranchID AND ISNULL(L.SalesmanID, '') LIKE CASE WHEN ISNULL(P.SalesmanID, '') = '' THEN '%' ELSE P.SalesmanID END), 0) AS InvQty,
        ISNULL((SELECT SUM(L.iSign * L.BaseAmtBefVAT) FROM SI_vwSellingLine L WHERE L.PeriodID = P.PeriodID AND L.ObjectID = P.ObjectID AND L.ItemID = D.ItemID
            AND L.BranchID = P.BranchID AND ISNULL(L.SalesmanID, '') LIKE CASE WHEN ISNULL(P.SalesmanID, '') = '' THEN '%' ELSE P.SalesmanID END), 0) AS BaseAmt
    INTO #rpt1
    FROM SI_tblSellingPlanDetail D INNER JOIN SI_tblSellingPlan P ON P.MRowID = D.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND P.PeriodID BETWEEN @PeriodID1 AND @PeriodID2 AND ISNULL(P.ObjectID, '') LIKE ISNULL(@ObjectID, '%')
        AND ISNULL(P.SalesmanID, '') LIKE ISNULL(@SaleManID, '%') AND ISNULL(D.ItemID, '') LIKE ISNULL(@ItemID, '%')
        AND (NOT EXISTS (SELECT 1 FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID') OR ISNULL(I.ItemGrpID, '') = ''
            OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    SELECT *, CASE WHEN BaseAmtPlan = 0 THEN 0 ELSE BaseAmt * 100 / BaseAmtPlan END AS PerDone INTO #rpt FROM #rpt1
    ORDER BY PeriodID, ObjectID, ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingPlanStatus'
END
GO
-- Packing lists (SPI) of export orders and deliveries; their lines staged without ids, replaced on each save.
CREATE TABLE SI_tblPackingListTmp (
    SessionID nvarchar(50) NOT NULL,
    SOMRowID nvarchar(50) NULL,
    SIMRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ItemNo nvarchar(50) NULL,
    ItemName nvarchar(250) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    InvQty decimal(28, 4) NULL,
    InvUnit decimal(28, 4) NULL,
    OrglAmt decimal(28, 4) NULL,
    PcsInBox decimal(28, 4) NULL,
    NumberBox decimal(28, 4) NULL,
    PcsWeight decimal(28, 4) NULL,
    NetWeight decimal(28, 4) NULL,
    GrossWeight decimal(28, 4) NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE SI_spPackingListTmp_Save @SOMRowID nvarchar(50), @SIMRowID nvarchar(50), @ItemID nvarchar(50), @ItemNo nvarchar(50),
    @ItemName nvarchar(250), @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4), @InvUnit decimal(28, 4), @OrglAmt decimal(28, 4),
    @PcsInBox decimal(28, 4), @NumberBox decimal(28, 4), @PcsWeight decimal(28, 4), @NetWeight decimal(28, 4), @GrossWeight decimal(28, 4),
    @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblPackingListTmp (SessionID, SOMRowID, SIMRowID, ItemID, ItemNo, ItemName, ColorID, ItemSize, InvQty, InvUnit, OrglAmt, PcsInBox,
        NumberBox, PcsWeight, NetWeight, GrossWeight, Remarks)
    VALUES (@SessionID, @SOMRowID, @SIMRowID, @ItemID, @ItemNo, @ItemName, @ColorID, @ItemSize, @InvQty, @InvUnit, @OrglAmt, @PcsInBox,
        @NumberBox, @PcsWeight, @NetWeight, @GrossWeight, @Remarks)
GO
CREATE PROCEDURE SI_spPackingList_Save @MRowID nvarchar(50), @PackingNo nvarchar(50), @InvoiceNo nvarchar(50), @PackingDate datetime,
    @InvoiceDate datetime, @ShipmentDate datetime, @BranchID nvarchar(50), @PeriodID nvarchar(7), @ObjectID nvarchar(50), @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @OrderNo nvarchar(50), @Payment nvarchar(50), @Consignee nvarchar(50), @LCNo nvarchar(50), @BLNo nvarchar(50),
    @ContNo nvarchar(50), @SealNo nvarchar(50), @Vessel nvarchar(50), @Port1 nvarchar(50), @Port2 nvarchar(50), @Remarks nvarchar(500),
    @iApp tinyint, @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblPackingList WHERE MRowID = @MRowID)
        INSERT INTO SI_tblPackingList (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE SI_tblPackingList SET StampID = CONVERT(nvarchar(50), NEWID()), PackingNo = @PackingNo, InvoiceNo = @InvoiceNo,
        PackingDate = @PackingDate, InvoiceDate = @InvoiceDate, ShipmentDate = @ShipmentDate, BranchID = @BranchID, PeriodID = @PeriodID,
        ObjectID = @ObjectID, MemoVN = @MemoVN, MemoEG = @MemoEG, OrderNo = @OrderNo, Payment = @Payment, Consignee = @Consignee, LCNo = @LCNo,
        BLNo = @BLNo, ContNo = @ContNo, SealNo = @SealNo, Vessel = @Vessel, Port1 = @Port1, Port2 = @Port2, Remarks = @Remarks, iApp = @iApp
    WHERE MRowID = @MRowID
    DELETE FROM SI_tblPackingListDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblPackingListDetail (RowID, MRowID, SOMRowID, SIMRowID, ItemID, ItemName, ItemNo, ColorID, ItemSize, InvQty, InvUnit, OrglAmt,
        PcsInBox, NumberBox, PcsWeight, NetWeight, GrossWeight, Remarks)
    SELECT CONVERT(nvarchar(50), NEWID()), @MRowID, SOMRowID, SIMRowID, ItemID, ItemName, ItemNo, ColorID, ISNULL(ItemSize, 0), ISNULL(InvQty, 0),
        ISNULL(InvUnit, 0), ISNULL(OrglAmt, 0), ISNULL(PcsInBox, 0), ISNULL(NumberBox, 0), ISNULL(PcsWeight, 0), ISNULL(NetWeight, 0),
        ISNULL(GrossWeight, 0), Remarks
    FROM SI_tblPackingListTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblPackingListTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spPackingList_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblPackingListDetail WHERE MRowID = @MRowID
    DELETE FROM SI_tblPackingList WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE SI_spPackingListDetail_Del @RowID nvarchar(50)
AS
    DELETE FROM SI_tblPackingListDetail WHERE RowID = @RowID
GO
-- The lines of the order (@TransID SO) or delivery (SI) numbered @EntryID as packing lines, and its header.
CREATE PROCEDURE SI_spPackingListDetail_SOID @SOID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, S.MRowID AS SOMRowID, CONVERT(nvarchar(50), '') AS SIMRowID,
        D.ItemID, I.ItemName, CONVERT(nvarchar(50), '') AS ItemNo, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit, D.OrglAmtBefVAT AS OrglAmt,
        CONVERT(decimal(28, 4), 0) AS PcsInBox, CONVERT(decimal(28, 4), 0) AS NumberBox, CONVERT(decimal(28, 4), 0) AS PcsWeight,
        CONVERT(decimal(28, 4), 0) AS NetWeight, CONVERT(decimal(28, 4), 0) AS GrossWeight, D.Remarks
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.DocumentID = @SOID ORDER BY D.iRow
GO
CREATE PROCEDURE SI_spPackingListDetail_SIID @SIID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, D.SOMRowID, G.MRowID AS SIMRowID, D.ItemID, I.ItemName,
        CONVERT(nvarchar(50), '') AS ItemNo, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit, D.OrglAmtBefVAT AS OrglAmt,
        CONVERT(decimal(28, 4), 0) AS PcsInBox, CONVERT(decimal(28, 4), 0) AS NumberBox, CONVERT(decimal(28, 4), 0) AS PcsWeight,
        CONVERT(decimal(28, 4), 0) AS NetWeight, CONVERT(decimal(28, 4), 0) AS GrossWeight, D.Remarks
    FROM SI_tblSellingItemDetail D INNER JOIN SI_tblSellingItem G ON G.MRowID = D.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.DocumentID = @SIID ORDER BY D.iRow
GO
CREATE PROCEDURE SI_spPackingList_Info @TransID nvarchar(50), @EntryID nvarchar(50)
AS
    SELECT D.MemoVN, D.ObjectID, P.PaymentName FROM (
        SELECT MemoVN, CusObjectID AS ObjectID, PaymentID FROM SI_tblSellingOrder WHERE @TransID = 'SO' AND DocumentID = @EntryID
        UNION ALL SELECT MemoVN, ObjectID, PaymentID FROM SI_tblSellingItem WHERE @TransID = 'SI' AND DocumentID = @EntryID) D
        LEFT JOIN CF_tblPaymentList P ON P.PaymentID = D.PaymentID
GO
-- Delivery dates of one order line (SI_frmScheduleSIDetail).
CREATE PROCEDURE SI_spScheduleSI_Get @RowID nvarchar(50)
AS
    SELECT D.RowID, S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID AS ObjectID, O.ObjectName, D.ItemID, I.ItemName, I.InvUMID,
        I.VolUMID, D.InvQty, D.VolQty, D.Date1, D.Date2
    FROM SI_tblSellingOrderDetail D INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.RowID = @RowID
GO
CREATE PROCEDURE SI_spScheduleSI_Save @RowID nvarchar(50), @Date1 datetime, @Date2 datetime
AS
    UPDATE SI_tblSellingOrderDetail SET Date1 = @Date1, Date2 = @Date2 WHERE RowID = @RowID
GO
-- Master plans (SMP) of an order. The stock of an item in a branch is what its imports (II) left after its exports
-- (IV_tblIEInventory, where deliveries and returns post too).
CREATE VIEW SI_vwItemStock
AS
    SELECT G.BranchID, D.ItemID, D.ColorID, D.ItemSize, SUM(CASE WHEN G.TransID = 'II' THEN D.InvQty ELSE -D.InvQty END) AS InvQty
    FROM IV_tblIEInventoryDetail D INNER JOIN IV_tblIEInventory G ON G.MRowID = D.MRowID
    GROUP BY G.BranchID, D.ItemID, D.ColorID, D.ItemSize
GO
CREATE TABLE SI_tblMasterPlanDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    SODRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    InvQtyRQ decimal(28, 4) NULL,
    VolQtyRQ decimal(28, 4) NULL,
    InvQtyBA decimal(28, 4) NULL,
    VolQtyBA decimal(28, 4) NULL,
    InvQtyPR decimal(28, 4) NULL,
    VolQtyPR decimal(28, 4) NULL,
    InvQtyMR decimal(28, 4) NULL,
    VolQtyMR decimal(28, 4) NULL,
    InvQtyOR decimal(28, 4) NULL,
    VolQtyOR decimal(28, 4) NULL,
    InvQtyAJ decimal(28, 4) NULL,
    VolQtyAJ decimal(28, 4) NULL,
    InvQtyPO decimal(28, 4) NULL,
    VolQtyPO decimal(28, 4) NULL,
    InvQtyPM decimal(28, 4) NULL,
    VolQtyPM decimal(28, 4) NULL,
    InvQtyOM decimal(28, 4) NULL,
    VolQtyOM decimal(28, 4) NULL,
    IsDiff bit NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE TABLE SI_tblMasterPlanSubTmp (
    SessionID nvarchar(50) NOT NULL,
    SODRowID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NULL,
    InvQty decimal(28, 4) NULL,
    VolQty decimal(28, 4) NULL,
    InvCost decimal(28, 4) NULL,
    VolCost decimal(28, 4) NULL,
    WorkHour decimal(28, 4) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE SI_spMasterPlanDetailTmp_Save @SODRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int,
    @InvQtyRQ decimal(28, 4), @VolQtyRQ decimal(28, 4), @InvQtyBA decimal(28, 4), @VolQtyBA decimal(28, 4), @InvQtyPR decimal(28, 4),
    @VolQtyPR decimal(28, 4), @InvQtyMR decimal(28, 4), @VolQtyMR decimal(28, 4), @InvQtyOR decimal(28, 4), @VolQtyOR decimal(28, 4),
    @InvQtyAJ decimal(28, 4), @VolQtyAJ decimal(28, 4), @InvQtyPO decimal(28, 4), @VolQtyPO decimal(28, 4), @InvQtyPM decimal(28, 4),
    @VolQtyPM decimal(28, 4), @InvQtyOM decimal(28, 4), @VolQtyOM decimal(28, 4), @IsDiff bit, @Remarks nvarchar(500), @iRow int,
    @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblMasterPlanDetailTmp (SessionID, SODRowID, ItemID, ColorID, ItemSize, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyPR, VolQtyPR,
        InvQtyMR, VolQtyMR, InvQtyOR, VolQtyOR, InvQtyAJ, VolQtyAJ, InvQtyPO, VolQtyPO, InvQtyPM, VolQtyPM, InvQtyOM, VolQtyOM, IsDiff, Remarks, iRow)
    VALUES (@SessionID, @SODRowID, @ItemID, @ColorID, @ItemSize, @InvQtyRQ, @VolQtyRQ, @InvQtyBA, @VolQtyBA, @InvQtyPR, @VolQtyPR,
        @InvQtyMR, @VolQtyMR, @InvQtyOR, @VolQtyOR, @InvQtyAJ, @VolQtyAJ, @InvQtyPO, @VolQtyPO, @InvQtyPM, @VolQtyPM, @InvQtyOM, @VolQtyOM, @IsDiff,
        @Remarks, @iRow)
GO
CREATE PROCEDURE SI_spMasterPlanSubTmp_Save @SODRowID nvarchar(50), @TransID nvarchar(50), @BranchID nvarchar(50), @ObjectID nvarchar(50),
    @MachineID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @InvQty decimal(28, 4), @VolQty decimal(28, 4),
    @InvCost decimal(28, 4), @VolCost decimal(28, 4), @WorkHour decimal(28, 4), @Date1 datetime, @Date2 datetime, @Remarks nvarchar(500),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO SI_tblMasterPlanSubTmp (SessionID, SODRowID, TransID, BranchID, ObjectID, MachineID, ItemID, ColorID, ItemSize, InvQty, VolQty,
        InvCost, VolCost, WorkHour, Date1, Date2, Remarks, iRow)
    VALUES (@SessionID, @SODRowID, @TransID, @BranchID, @ObjectID, @MachineID, @ItemID, @ColorID, @ItemSize, @InvQty, @VolQty, @InvCost, @VolCost,
        @WorkHour, @Date1, @Date2, @Remarks, @iRow)
GO
-- The plan: its lines and their purchase (PR, RecType 0), production (MR, 1) and processing (OR, 2) lines.
CREATE PROCEDURE SI_spMasterPlan_Save @SOMRowID nvarchar(50), @DocumentDate datetime, @BranchID nvarchar(50), @PeriodID nvarchar(7),
    @MemoVN nvarchar(500), @MemoEG nvarchar(500), @Remarks nvarchar(500), @iApp tinyint, @iSave tinyint = NULL, @CreatorID nvarchar(50),
    @SessionID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM SI_tblMasterPlan WHERE SOMRowID = @SOMRowID)
        INSERT INTO SI_tblMasterPlan (SOMRowID, CreatorID) VALUES (@SOMRowID, @CreatorID)
    UPDATE SI_tblMasterPlan SET DocumentDate = @DocumentDate, BranchID = @BranchID, PeriodID = @PeriodID, MemoVN = @MemoVN, MemoEG = @MemoEG,
        Remarks = @Remarks, iApp = @iApp
    WHERE SOMRowID = @SOMRowID
    DELETE FROM SI_tblMasterPlanDetail WHERE SOMRowID = @SOMRowID
    INSERT INTO SI_tblMasterPlanDetail (RowID, SOMRowID, SODRowID, ItemID, ColorID, ItemSize, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyPR, VolQtyPR,
        InvQtyMR, VolQtyMR, InvQtyOR, VolQtyOR, InvQtyAJ, VolQtyAJ, InvQtyPO, VolQtyPO, InvQtyPM, VolQtyPM, InvQtyOM, VolQtyOM, IsDiff, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), @SOMRowID, SODRowID, ItemID, ColorID, ISNULL(ItemSize, 0), ISNULL(InvQtyRQ, 0), ISNULL(VolQtyRQ, 0), ISNULL(InvQtyBA, 0),
        ISNULL(VolQtyBA, 0), ISNULL(InvQtyPR, 0), ISNULL(VolQtyPR, 0), ISNULL(InvQtyMR, 0), ISNULL(VolQtyMR, 0), ISNULL(InvQtyOR, 0), ISNULL(VolQtyOR, 0),
        ISNULL(InvQtyAJ, 0), ISNULL(VolQtyAJ, 0), ISNULL(InvQtyPO, 0), ISNULL(VolQtyPO, 0), ISNULL(InvQtyPM, 0), ISNULL(VolQtyPM, 0), ISNULL(InvQtyOM, 0),
        ISNULL(VolQtyOM, 0), ISNULL(IsDiff, 0), Remarks, ISNULL(iRow, 0)
    FROM SI_tblMasterPlanDetailTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblMasterPlanSub WHERE SOMRowID = @SOMRowID
    INSERT INTO SI_tblMasterPlanSub (RowID, SOMRowID, SODRowID, RecType, TransID, BranchID, ObjectID, MachineID, ItemID, ColorID, ItemSize, InvQty,
        VolQty, InvCost, VolCost, WorkHour, Date1, Date2, Remarks, iRow)
    SELECT CONVERT(nvarchar(50), NEWID()), @SOMRowID, SODRowID, CASE TransID WHEN 'MR' THEN 1 WHEN 'OR' THEN 2 ELSE 0 END, TransID, BranchID, ObjectID,
        MachineID, ItemID, ColorID, ISNULL(ItemSize, 0), ISNULL(InvQty, 0), ISNULL(VolQty, 0), ISNULL(InvCost, 0), ISNULL(VolCost, 0), ISNULL(WorkHour, 0), Date1,
        Date2, Remarks, ISNULL(iRow, 0)
    FROM SI_tblMasterPlanSubTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblMasterPlanDetailTmp WHERE SessionID = @SessionID
    DELETE FROM SI_tblMasterPlanSubTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE SI_spMasterPlan_Del @SOMRowID nvarchar(50)
AS
BEGIN
    DELETE FROM SI_tblMasterPlanSub WHERE SOMRowID = @SOMRowID
    DELETE FROM SI_tblMasterPlanDetail WHERE SOMRowID = @SOMRowID
    DELETE FROM SI_tblMasterPlan WHERE SOMRowID = @SOMRowID
END
GO
-- The order's lines as the plan's lines: all of each line required, nothing planned yet.
CREATE PROCEDURE SI_spMasterPlanDetail_SO @SOMRowID nvarchar(50), @BranchID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.MRowID AS SOMRowID, D.RowID AS SODRowID, D.ItemID, D.ColorID, D.ItemSize,
        D.InvQty AS InvQtyRQ, D.VolQty AS VolQtyRQ, CONVERT(decimal(28, 4), 0) AS InvQtyBA, CONVERT(decimal(28, 4), 0) AS VolQtyBA,
        CONVERT(decimal(28, 4), 0) AS InvQtyPR, CONVERT(decimal(28, 4), 0) AS VolQtyPR, CONVERT(decimal(28, 4), 0) AS InvQtyMR,
        CONVERT(decimal(28, 4), 0) AS VolQtyMR, CONVERT(decimal(28, 4), 0) AS InvQtyOR, CONVERT(decimal(28, 4), 0) AS VolQtyOR,
        CONVERT(decimal(28, 4), 0) AS InvQtyAJ, CONVERT(decimal(28, 4), 0) AS VolQtyAJ, CONVERT(decimal(28, 4), 0) AS InvQtyPO,
        CONVERT(decimal(28, 4), 0) AS VolQtyPO, CONVERT(decimal(28, 4), 0) AS InvQtyPM, CONVERT(decimal(28, 4), 0) AS VolQtyPM,
        CONVERT(decimal(28, 4), 0) AS InvQtyOM, CONVERT(decimal(28, 4), 0) AS VolQtyOM, CONVERT(bit, 0) AS IsDiff, D.Remarks, D.iRow, I.ItemName,
        I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.iFLevel, I.iFGood, D.Factor, CONVERT(decimal(28, 4), 0) AS InvQtyRSum,
        CONVERT(decimal(28, 4), 0) AS VolQtyRSum
    FROM SI_tblSellingOrderDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.MRowID = @SOMRowID ORDER BY D.iRow
GO
-- For the staged plan lines: what the branch's stock can give each (InvQtyBA), less what other plans already took.
CREATE PROCEDURE SI_spMasterPlan_IAV @SessionID nvarchar(50), @SOMRowID nvarchar(50), @BranchID nvarchar(50)
AS
    SELECT SODRowID, CASE WHEN InvQty <= 0 THEN CONVERT(decimal(28, 4), 0) WHEN InvQty < InvQtyRQ THEN InvQty ELSE InvQtyRQ END AS InvQtyBA
    FROM (SELECT T.SODRowID, T.InvQtyRQ, ISNULL((SELECT SUM(S.InvQty) FROM SI_vwItemStock S WHERE S.BranchID = @BranchID
            AND S.ItemID = T.ItemID AND ISNULL(S.ColorID, '') = ISNULL(T.ColorID, '') AND S.ItemSize = T.ItemSize), 0)
        - ISNULL((SELECT SUM(B.InvQtyBA) FROM SI_tblMasterPlanDetail B INNER JOIN SI_tblMasterPlan P ON P.SOMRowID = B.SOMRowID
            WHERE P.BranchID = @BranchID AND P.IsClosed = 0 AND B.SOMRowID <> @SOMRowID AND B.ItemID = T.ItemID
            AND ISNULL(B.ColorID, '') = ISNULL(T.ColorID, '') AND B.ItemSize = T.ItemSize), 0) AS InvQty
        FROM SI_tblMasterPlanDetailTmp T WHERE T.SessionID = @SessionID) A
GO
-- For the staged plan lines: what purchase orders (PO), production (PM) and processing (OM) orders already cover of
-- the order's item, and what is left to arrange (AJ) of what the plan buys, makes and has processed.
CREATE PROCEDURE SI_spMasterPlan_RSV @SessionID nvarchar(50), @SOMRowID nvarchar(50), @BranchID nvarchar(50)
AS
    SELECT SODRowID, InvQtyPO, InvQtyPM, InvQtyOM, InvQtyPR + InvQtyMR + InvQtyOR - InvQtyPO - InvQtyPM - InvQtyOM AS InvQtyAJ
    FROM (SELECT T.SODRowID, ISNULL(T.InvQtyPR, 0) AS InvQtyPR, ISNULL(T.InvQtyMR, 0) AS InvQtyMR, ISNULL(T.InvQtyOR, 0) AS InvQtyOR,
            ISNULL((SELECT SUM(P.InvQty) FROM PI_tblPurchasingOrderDetail P WHERE P.SOMRowID = @SOMRowID AND P.ItemID = T.ItemID), 0) AS InvQtyPO,
            ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder M ON M.MRowID = F.MRowID
                WHERE F.SOMRowID = @SOMRowID AND F.FItemID = T.ItemID AND M.TransID <> 'OM'), 0) AS InvQtyPM,
            ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder M ON M.MRowID = F.MRowID
                WHERE F.SOMRowID = @SOMRowID AND F.FItemID = T.ItemID AND M.TransID = 'OM'), 0) AS InvQtyOM
        FROM SI_tblMasterPlanDetailTmp T WHERE T.SessionID = @SessionID) A
GO
-- The branch's items: their stock (@iTab 1), that less what open orders still want plus what purchase orders bring
-- (2), and the stock not taken by the master plans (3).
CREATE PROCEDURE SI_spMasterPlan_IVB @BranchID nvarchar(50), @SOMRowID nvarchar(50) = '', @iTab tinyint = 1, @SessionID nvarchar(50) = ''
AS
    SELECT S.ItemID, I.ItemName, I.InvUMID, S.ColorID, S.ItemSize, S.InvQty,
        ISNULL((SELECT SUM(L.InvQty - L.InvQtySI) FROM SI_vwSellingOrderLine L WHERE L.BranchID = @BranchID AND L.IsClosed = 0 AND L.ItemID = S.ItemID
            AND L.InvQty > L.InvQtySI), 0) AS InvQtySO,
        ISNULL((SELECT SUM(P.InvQty) FROM PI_tblPurchasingOrderDetail P INNER JOIN PI_tblPurchasingOrder M ON M.MRowID = P.MRowID
            WHERE M.BranchID = @BranchID AND M.IsClosed = 0 AND P.ItemID = S.ItemID), 0) AS InvQtyPO,
        ISNULL((SELECT SUM(B.InvQtyBA) FROM SI_tblMasterPlanDetail B INNER JOIN SI_tblMasterPlan P ON P.SOMRowID = B.SOMRowID
            WHERE P.BranchID = @BranchID AND P.IsClosed = 0 AND B.ItemID = S.ItemID), 0) AS InvQtyBA, CONVERT(tinyint, @iTab) AS iTab
    INTO #rpt
    FROM SI_vwItemStock S LEFT JOIN CF_tblItemList I ON I.ItemID = S.ItemID
    WHERE S.BranchID = @BranchID
    SELECT ItemID, ItemName, InvUMID, ColorID, ItemSize, InvQty, InvQtySO, InvQtyPO, InvQtyBA,
        CASE @iTab WHEN 2 THEN InvQty - InvQtySO + InvQtyPO WHEN 3 THEN InvQty - InvQtyBA ELSE InvQty END AS InvQtyBal
    FROM #rpt ORDER BY ItemID
GO
-- The production lines (MR) planned on a machine in the branch, by order, for its schedule.
CREATE PROCEDURE SI_spMasterPlan_Machine @BranchID nvarchar(50), @MachineID nvarchar(50), @SOMRowID nvarchar(50) = ''
AS
    SELECT S.DocumentID AS SOID, B.SOMRowID, B.ItemID, I.ItemName, I.InvUMID, B.InvQty, B.WorkHour, B.Date1, B.Date2, B.MachineID
    FROM SI_tblMasterPlanSub B INNER JOIN SI_tblMasterPlan P ON P.SOMRowID = B.SOMRowID LEFT JOIN SI_tblSellingOrder S ON S.MRowID = B.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = B.ItemID
    WHERE P.BranchID = @BranchID AND B.MachineID = @MachineID AND B.RecType = 1 AND B.Date1 IS NOT NULL
    ORDER BY B.Date1, S.DocumentID
GO
-- Moves the other plans' production lines on the machine from @Date1 (up to @Date2 with @IsDate2) by @DayInsert days.
CREATE PROCEDURE SI_spMasterPlanInsert @BranchID nvarchar(50), @SOMRowID nvarchar(50), @MachineID nvarchar(50), @DayInsert int, @Date1 datetime,
    @Date2 datetime, @IsDate2 bit = 0
AS
    UPDATE SI_tblMasterPlanSub SET Date1 = DATEADD(day, @DayInsert, Date1), Date2 = DATEADD(day, @DayInsert, Date2)
    WHERE MachineID = @MachineID AND RecType = 1 AND SOMRowID <> ISNULL(@SOMRowID, '') AND Date1 >= CONVERT(date, @Date1)
        AND (ISNULL(@IsDate2, 0) = 0 OR Date1 < DATEADD(day, 1, CONVERT(date, @Date2)))
        AND SOMRowID IN (SELECT SOMRowID FROM SI_tblMasterPlan WHERE BranchID = @BranchID)
GO
-- SIY71, SIY76: the plans' lines (_tmpMasterPlanDetail) and their purchase, production and processing lines (..1);
-- SIY72 sums them by order. @iOption 1: open orders, 2: the orders of the period; @SOID a number pattern; @ObjectID
-- the supplier or processor of the lines, @CustomerID the order's customer.
CREATE PROCEDURE SI_rptMasterPlanDetail @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '%',
    @CustomerID nvarchar(50) = '%', @ObjectID nvarchar(50) = '%', @iOption tinyint = 1, @OutputName nvarchar(100), @IsSum bit = 0
AS
BEGIN
    SELECT P.SOMRowID, S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID, O.ObjectName, P.DocumentDate, D.ItemID, I.ItemName,
        I.InvUMID, D.InvQtyRQ, D.InvQtyBA, D.InvQtyPR, D.InvQtyMR, D.InvQtyOR, D.InvQtyPO, D.InvQtyPM, D.InvQtyOM, D.InvQtyAJ, D.iRow
    INTO #rpt
    FROM SI_tblMasterPlanDetail D INNER JOIN SI_tblMasterPlan P ON P.SOMRowID = D.SOMRowID INNER JOIN SI_tblSellingOrder S ON S.MRowID = P.SOMRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND S.DocumentID LIKE ISNULL(NULLIF(@SOID, ''), '%') AND ISNULL(S.CusObjectID, '') LIKE ISNULL(@CustomerID, '%')
        AND ((ISNULL(@iOption, 1) = 1 AND S.IsClosed = 0) OR (@iOption = 2 AND S.DocumentDate >= @Date1 AND S.DocumentDate < DATEADD(day, 1, @Date2)))
    SELECT R.SOID, R.SODate, R.CusObjectID, B.RecType, B.TransID, B.ObjectID, B.MachineID, B.ItemID, I.ItemName, I.InvUMID, B.InvQty, B.WorkHour,
        B.Date1, B.Date2
    INTO #rpt1
    FROM SI_tblMasterPlanSub B INNER JOIN (SELECT DISTINCT SOMRowID, SOID, SODate, CusObjectID FROM #rpt) R ON R.SOMRowID = B.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = B.ItemID
    WHERE ISNULL(B.ObjectID, '') LIKE ISNULL(@ObjectID, '%')
    IF @IsSum = 1
    BEGIN
        SELECT SOID, SODate, CusObjectID, ObjectName, SUM(InvQtyRQ) AS InvQtyRQ, SUM(InvQtyBA) AS InvQtyBA, SUM(InvQtyPR) AS InvQtyPR,
            SUM(InvQtyMR) AS InvQtyMR, SUM(InvQtyOR) AS InvQtyOR, SUM(InvQtyPO) AS InvQtyPO, SUM(InvQtyPM) AS InvQtyPM, SUM(InvQtyOM) AS InvQtyOM
        INTO #rpt2 FROM #rpt GROUP BY SOID, SODate, CusObjectID, ObjectName
        SELECT SOID, TransID, SUM(InvQty) AS InvQty, MIN(Date1) AS Date1, MAX(Date2) AS Date2 INTO #rpt3 FROM #rpt1 GROUP BY SOID, TransID
        EXEC SI_spReportOut @OutputName, '_SI_tmpMasterPlanSum', '#rpt2'
        EXEC SI_spReportOut @OutputName, '_SI_tmpMasterPlanSum1', '#rpt3'
        RETURN
    END
    EXEC SI_spReportOut @OutputName, '_SI_tmpMasterPlanDetail'
    EXEC SI_spReportOut @OutputName, '_SI_tmpMasterPlanDetail1', '#rpt1'
END
GO
CREATE PROCEDURE SI_rptMasterPlanSum @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '%', @ObjectID nvarchar(50) = '%',
    @iOption tinyint = 1, @OutputName nvarchar(100)
AS
    EXEC SI_rptMasterPlanDetail @SessionID, @Date1, @Date2, @SOID, @ObjectID, '%', @iOption, @OutputName, 1
GO
-- Discount and price lines imported from Excel: the sheet SD (ItemID, ColorID, ItemSize, InvQty, DiscPer) and SPA
-- (PItemID, ItemID, InvUnit).
CREATE PROCEDURE SI_spSellingDiscDetail_Imp @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #imp (ItemID nvarchar(50), ColorID nvarchar(50), ItemSize int, InvQty decimal(28, 4), DiscPer decimal(28, 4),
        iRow int IDENTITY(1, 1))
    EXEC ('INSERT INTO #imp (ItemID, ColorID, ItemSize, InvQty, DiscPer) SELECT ItemID, ColorID, ItemSize, InvQty, DiscPer FROM [z'
        + @OutputName + '_SD] WHERE ISNULL(ItemID, '''') <> ''''')
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, I.ItemID, CONVERT(nvarchar(50), ISNULL(L.ColorID, 'ZZZ')) AS ColorID,
        CONVERT(int, ISNULL(L.ItemSize, 0)) AS ItemSize, CONVERT(decimal(28, 4), ISNULL(L.InvQty, 0)) AS InvQty,
        CONVERT(decimal(28, 4), ISNULL(L.DiscPer, 0)) AS DiscPer, L.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize,
        I.IsFixedFactor
    FROM #imp L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID ORDER BY L.iRow
END
GO
CREATE PROCEDURE SI_spSellingPriceDetail_Imp @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #imp (PItemID nvarchar(50), ItemID nvarchar(50), InvUnit decimal(28, 4), iRow int IDENTITY(1, 1))
    EXEC ('INSERT INTO #imp (PItemID, ItemID, InvUnit) SELECT PItemID, ItemID, InvUnit FROM [z' + @OutputName + '_SPA] WHERE ISNULL(ItemID, '''') <> ''''')
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), NULL) AS MRowID, CONVERT(nvarchar(50), ISNULL(L.PItemID, '')) AS PItemID, I.ItemID,
        CONVERT(nvarchar(50), 'ZZZ') AS ColorID, CONVERT(int, 0) AS ItemSize, CONVERT(decimal(28, 4), 0) AS InvQty,
        CONVERT(decimal(28, 4), 0) AS VolQty, CONVERT(decimal(28, 4), ISNULL(L.InvUnit, 0)) AS InvUnit, CONVERT(decimal(28, 4), ISNULL(L.InvUnit, 0)) AS VolUnit,
        CONVERT(bit, 0) AS IsVolPrice, CONVERT(nvarchar(500), '') AS Remarks, L.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize,
        I.IsFixedFactor
    FROM #imp L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID ORDER BY L.iRow
END
GO
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post): an invoice (SV) records the VAT of the sales it bills, through
-- GJ_spJournalEntry_Write, for the invoices dated @Date1..@Date2.
CREATE PROCEDURE SI_spSellingInvoice_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'SI') AS SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, DebtDate AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM SI_tblSellingInvoice
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID, V.DebtAcctID AS DrAcctID, V.VATAcctID AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        D.BaseAmtVAT AS BaseAmt, D.OrglAmtVAT AS OrglAmt, V.OrglID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID,
        D.Remarks, D.iRow
    INTO #L FROM SI_tblSellingInvoice V INNER JOIN SI_tblSellingInvoiceItem D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
-- A retail bill's takings (017 RM_frmSellingItemRV/PV): the bill with what is left to take (OrglBal: its amount less the
-- receipts, plus the payments, that name it), and the receipt (RV) or payment (PV) written for it: a cash voucher of one
-- line against the bill's debt account and customer, which names the bill (RefID) and settles its debt (DebtID), posted as the
-- cash screens post theirs.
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
    INSERT INTO CB_tblPRVoucherDetail (RowID, MRowID, OffAcctID1, ObjectID, DebtID, RefID, OrglID, OrglRate, OrglAmt1, BaseAmt1, OrglAmt, BaseAmt, JobID,
        InvNo, InvDate, InvName, Remarks, iRow)
    SELECT NEWID(), @CBMRowID, G.DebtAcctID, G.CusObjectID, @SIMRowID, @SIMRowID, @OrglID, ISNULL(@OrglRate, 1), ISNULL(@OrglAmt, 0), ISNULL(@BaseAmt, 0),
        ISNULL(@OrglAmt, 0), ISNULL(@BaseAmt, 0), G.JobID, G.DocumentID, G.DocumentDate, G.InvName, @MemoVN, 1
    FROM SI_tblSellingItem G WHERE G.MRowID = @SIMRowID
    EXEC CB_spPRVoucher_Post @CBMRowID, @CBDate, @CBDate
END
GO
