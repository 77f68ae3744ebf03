-- PM: production (028): the setup Libs JS_PMSetup reads, production plans and orders, norms, material issues and
-- receipts, finished goods, transfers, comparisons, machines and productivity.

-- The IsDeny*Over* columns are tolerances (percent); iPMJ is how production orders post to jobs.
CREATE TABLE PM_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsPBClosedSO bit NOT NULL DEFAULT 0,
    IsPPAutoClose bit NOT NULL DEFAULT 0,
    IsPPClosedSO bit NOT NULL DEFAULT 0,
    IsPMAutoClose bit NOT NULL DEFAULT 0,
    IsPMClosedSO bit NOT NULL DEFAULT 0,
    IsPPNoneSO bit NOT NULL DEFAULT 0,
    IsPMNonePP bit NOT NULL DEFAULT 0,
    IsAllowPMChangeF bit NOT NULL DEFAULT 0,
    IsAllowPMChangeM bit NOT NULL DEFAULT 0,
    IsAllowMEChangeM bit NOT NULL DEFAULT 0,
    iDenyEarlyDay int NOT NULL DEFAULT 0,
    iDenyOverDay int NOT NULL DEFAULT 0,
    IsDenyPPOverSO decimal(28, 4) NOT NULL DEFAULT 0,
    IsDenyPMOverPP decimal(28, 4) NOT NULL DEFAULT 0,
    IsDenyMEOverPM decimal(28, 4) NOT NULL DEFAULT 0,
    IsDenyPFOverPM decimal(28, 4) NOT NULL DEFAULT 0,
    IsNoneCheckMI bit NOT NULL DEFAULT 0,
    IsAllowLessZero bit NOT NULL DEFAULT 0,
    IsPMDPlusScrapPer bit NOT NULL DEFAULT 0,
    IsColorPP bit NOT NULL DEFAULT 0,
    IsColorPM bit NOT NULL DEFAULT 0,
    IsPP2PM4PF bit NOT NULL DEFAULT 0,
    IsDetailM2F bit NOT NULL DEFAULT 0,
    iPMJ tinyint NOT NULL DEFAULT 0,
    IsNoneM bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE PM_spSetup_Save @IsPBClosedSO bit, @IsPPAutoClose bit, @IsPPClosedSO bit, @IsPMAutoClose bit, @IsPMClosedSO bit,
    @IsPPNoneSO bit, @IsPMNonePP bit, @IsAllowPMChangeF bit, @IsAllowPMChangeM bit, @IsAllowMEChangeM bit, @iDenyEarlyDay int,
    @iDenyOverDay int, @IsDenyPPOverSO decimal(28, 4), @IsDenyPMOverPP decimal(28, 4), @IsDenyMEOverPM decimal(28, 4),
    @IsDenyPFOverPM decimal(28, 4), @IsNoneCheckMI bit, @IsAllowLessZero bit, @IsPMDPlusScrapPer bit, @IsColorPP bit, @IsColorPM bit,
    @IsPP2PM4PF bit, @IsDetailM2F bit, @iPMJ tinyint, @IsNoneM bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblSetup WHERE IsActive = 1) INSERT INTO PM_tblSetup (IsActive) VALUES (1)
    UPDATE PM_tblSetup SET IsPBClosedSO = @IsPBClosedSO, IsPPAutoClose = @IsPPAutoClose, IsPPClosedSO = @IsPPClosedSO,
        IsPMAutoClose = @IsPMAutoClose, IsPMClosedSO = @IsPMClosedSO, IsPPNoneSO = @IsPPNoneSO, IsPMNonePP = @IsPMNonePP,
        IsAllowPMChangeF = @IsAllowPMChangeF, IsAllowPMChangeM = @IsAllowPMChangeM, IsAllowMEChangeM = @IsAllowMEChangeM,
        iDenyEarlyDay = @iDenyEarlyDay, iDenyOverDay = @iDenyOverDay, IsDenyPPOverSO = @IsDenyPPOverSO, IsDenyPMOverPP = @IsDenyPMOverPP,
        IsDenyMEOverPM = @IsDenyMEOverPM, IsDenyPFOverPM = @IsDenyPFOverPM, IsNoneCheckMI = @IsNoneCheckMI, IsAllowLessZero = @IsAllowLessZero,
        IsPMDPlusScrapPer = @IsPMDPlusScrapPer, IsColorPP = @IsColorPP, IsColorPM = @IsColorPM, IsPP2PM4PF = @IsPP2PM4PF,
        IsDetailM2F = @IsDetailM2F, iPMJ = @iPMJ, IsNoneM = @IsNoneM, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO

-- Production documents (also used by outsourcing, 024 OM, under their own TransIDs): each keeps its header and its
-- product (F), material (M), cost (J) or line tables. Finds list the documents of the session's branches; lines come
-- back with the item's name, units and switches.
-- Production and processing requests (MQ, OQ).
CREATE TABLE PM_tblProductionRequired (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ObjectID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    FactoryID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsAllowLessZero bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionRequiredF (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PPPRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    IsScrap bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionRequired_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, SA.CodeName AS iAppName, SS.CodeName AS iStatusName FROM PM_tblProductionRequired P LEFT JOIN dbo.AP_ftSystemList(''iApp'') SA ON SA.CodeID = CONVERT(nvarchar(50), P.iApp) LEFT JOIN dbo.AP_ftSystemList(''iPMStatus'') SS ON SS.CodeID = CONVERT(nvarchar(50), P.iStatus)' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionRequiredF_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionRequiredF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Production and processing orders (PM, OM): products F (iGroup1 1 product, 2 scrap; TransType 0 product, 1 scrap),
-- materials M, costs by stage J.
CREATE TABLE PM_tblProductionOrder (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    PPID nvarchar(50) NULL,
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
    ObjectID nvarchar(50) NULL,
    FactoryID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    DevAddress nvarchar(500) NULL,
    DevShipper nvarchar(250) NULL,
    DevReceiver nvarchar(250) NULL,
    DevPayment nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    iPMDue int NOT NULL DEFAULT 0,
    IsAllowLessZero bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionOrderF (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PPPRowID nvarchar(50) NULL,
    MQMRowID nvarchar(50) NULL,
    MQDRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    ScrapPer decimal(28, 4) NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    IsScrap bit NOT NULL DEFAULT 0,
    IsWrap bit NOT NULL DEFAULT 0,
    TransType int NOT NULL DEFAULT 0,
    iGroup1 int NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    iLock int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionOrderM (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    MItemID nvarchar(50) NULL,
    MColorID nvarchar(50) NULL,
    MItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    LossPer decimal(28, 4) NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    IsWrap bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionOrderJ (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionOrder_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, SA.CodeName AS iAppName, SS.CodeName AS iStatusName FROM PM_tblProductionOrder P LEFT JOIN dbo.AP_ftSystemList(''iApp'') SA ON SA.CodeID = CONVERT(nvarchar(50), P.iApp) LEFT JOIN dbo.AP_ftSystemList(''iPMStatus'') SS ON SS.CodeID = CONVERT(nvarchar(50), P.iStatus)' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionOrderF_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.InvQty AS InvQtyRM, D.InvQty AS InvQtyRQ FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionOrderM_Load @MRowID nvarchar(50), @IsBal bit = 0
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.InvQty AS InvQtyRM, D.InvQty AS InvQtyEX FROM PM_tblProductionOrderM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionOrderJ_Load @MRowID nvarchar(50)
AS
    SELECT D.*, S.StageName FROM PM_tblProductionOrderJ D LEFT JOIN CF_tblStageList S ON S.StageID = D.StageID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Finished goods received (PF, OF) and returned (OT): products F, materials used M, labour E; alias G.
CREATE TABLE PM_tblProductionFinished (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    PMID nvarchar(50) NULL,
    IRSMRowID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    OrglID nvarchar(10) NULL,
    PaymentID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    FactoryID nvarchar(50) NULL,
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
    InvRemarks nvarchar(500) NULL,
    InvMode nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsOT bit NOT NULL DEFAULT 0,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsHadOV bit NOT NULL DEFAULT 0,
    IsPost bit NOT NULL DEFAULT 0,
    IsFixedCostF bit NOT NULL DEFAULT 0,
    IsFixedCostM bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionFinishedF (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    PMID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    PkgQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    CostAmt decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VolUnit decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    ExpAcctID nvarchar(50) NULL,
    InvAcctID nvarchar(50) NULL,
    OffAcctID nvarchar(50) NULL,
    IsScrap bit NOT NULL DEFAULT 0,
    IsWrap bit NOT NULL DEFAULT 0,
    IsCost bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionFinishedM (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    PPMRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    PFFRowID nvarchar(50) NULL,
    MItemID nvarchar(50) NULL,
    MColorID nvarchar(50) NULL,
    MItemSize int NOT NULL DEFAULT 0,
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
    IsWrap bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionFinishedE (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    EmployeeID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionFinished_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM PM_tblProductionFinished G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionFinishedF_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionFinishedF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionFinishedM_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionFinishedM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionFinishedE_Load @MRowID nvarchar(50)
AS
    SELECT * FROM PM_tblProductionFinishedE WHERE (MRowID = @MRowID) ORDER BY iRow
GO
-- Comparisons of an order's issues and receipts over a period (PC, OC); alias C.
CREATE TABLE PM_tblProductionCompared (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    DocumentDate datetime NULL,
    Date1 datetime NULL,
    Date2 datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    BranchID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionComparedDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtAftVAT decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionCompared_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT C.*, SA.CodeName AS iAppName, O.DocumentID AS PMID, O.DocumentDate AS PMDate, O.BranchID AS PMBranchID, O.ObjectID, '
        + 'O.MemoVN AS PMMemoVN, O.MemoEG AS PMMemoEG, O.iStatus AS iPMStatus, O.iApp AS iPMApp, O.ExecutorID, O.IsAllowLessZero '
        + 'FROM PM_tblProductionCompared C LEFT JOIN PM_tblProductionOrder O ON O.MRowID = C.PMMRowID '
        + 'LEFT JOIN dbo.AP_ftSystemList(''iApp'') SA ON SA.CodeID = CONVERT(nvarchar(50), C.iApp)'
        + dbo.AP_fWhere(@Where, '', 'C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY C.DocumentDate, C.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionComparedDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionComparedDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Material issues (ME, OE), returns (MI, OI), transfers between orders (MR, OR); processing invoices (OV) and prices (OPM).
CREATE TABLE PM_tblProductionMExport (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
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
CREATE TABLE PM_tblProductionMExportDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionMExport_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PM_tblProductionMExport P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMExportDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionMExportDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE PM_tblProductionMImport (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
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
CREATE TABLE PM_tblProductionMImportDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionMImport_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PM_tblProductionMImport P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMImportDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionMImportDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE PM_tblProductionTransfer (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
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
CREATE TABLE PM_tblProductionTransferDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionTransfer_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PM_tblProductionTransfer P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionTransferDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionTransferDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE OM_tblProcessingInvoice (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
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
CREATE TABLE OM_tblProcessingInvoiceDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    OFMRowID nvarchar(50) NULL,
    OFDRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE OM_spProcessingInvoice_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM OM_tblProcessingInvoice P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE OM_spProcessingInvoiceDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.InVATID FROM OM_tblProcessingInvoiceDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE OM_tblProcessingPrice (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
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
CREATE TABLE OM_tblProcessingPriceDetail (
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
CREATE PROCEDURE OM_spProcessingPrice_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM OM_tblProcessingPrice P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE OM_spProcessingPriceDetail_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM OM_tblProcessingPriceDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Material plans (PB) and production plans (PP): products F, their quantities P (required, in stock, reserved),
-- materials M.
CREATE TABLE PM_tblProductionMaterial (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    iPMDue int NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionMaterialF (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionMaterialP (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQtyRQ decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyRQ decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyRS decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyRS decimal(28, 4) NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionMaterialM (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    MItemID nvarchar(50) NULL,
    MColorID nvarchar(50) NULL,
    MItemSize int NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQtyDM decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyDM decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionMaterial_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PM_tblProductionMaterial P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMaterialF_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionMaterialF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionMaterialP_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionMaterialP D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionMaterialM_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionMaterialM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE TABLE PM_tblProductionPlan (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    SOID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ProfileID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    ExecutorID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    iPMDue int NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionPlanF (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    SOMRowID nvarchar(50) NULL,
    SODRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionPlanP (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQtyRQ decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyRQ decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyBA decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyRS decimal(28, 4) NOT NULL DEFAULT 0,
    VolQtyRS decimal(28, 4) NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionPlanM (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    MItemID nvarchar(50) NULL,
    MColorID nvarchar(50) NULL,
    MItemSize int NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionPlan_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PM_tblProductionPlan P' + dbo.AP_fWhere(@Where1, @Where2,
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionPlanF_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionPlanF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionPlanP_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionPlanP D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionPlanM_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionPlanM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Production norms (PN): materials, scrap and stage costs of a product; aliases P (norm) and I (its item).
CREATE TABLE PM_tblProductionNorm (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    Factor1 decimal(28, 6) NOT NULL DEFAULT 1,
    Factor2 decimal(28, 6) NOT NULL DEFAULT 1,
    ScrapPer decimal(28, 4) NOT NULL DEFAULT 0,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    Remarks nvarchar(500) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE PM_tblProductionNormMaterial (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    MItemID nvarchar(50) NULL,
    MColorID nvarchar(50) NULL,
    MItemSize int NOT NULL DEFAULT 0,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    VolQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    VolCost decimal(28, 4) NOT NULL DEFAULT 0,
    AmtCost decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionNormScrap (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE PM_tblProductionNormCost (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionNorm_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.*, I.ItemName, I.InvUMID, I.VolUMID, I.IsFGood, I.IsColor, I.IsSize FROM PM_tblProductionNorm P LEFT JOIN CF_tblItemList I ON I.ItemID = P.FItemID' + dbo.AP_fWhere(@Where1, @Where2,
        '')
        + ' ORDER BY P.FItemID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionNormMaterial_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionNormMaterial D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionNormScrap_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName AS FItemName, I.InvUMID, I.VolUMID, I.IsColor, I.IsSize FROM PM_tblProductionNormScrap D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionNormCost_Load @MRowID nvarchar(50)
AS
    SELECT D.*, S.StageName FROM PM_tblProductionNormCost D LEFT JOIN CF_tblStageList S ON S.StageID = D.StageID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Machine assignments (MP) of order lines; alias P.
CREATE TABLE PM_tblProductionMachine (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ObjectID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    FactoryID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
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
CREATE TABLE PM_tblProductionMachineDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    PMFRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Date1 datetime NULL,
    Date2 datetime NULL,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionMachine_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.* FROM PM_tblProductionMachine P' + dbo.AP_fWhere(@Where, '',
        'P.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY P.DocumentDate, P.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMachineDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductionMachineDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Productivity of machines by item (PNP).
CREATE TABLE PM_tblProductivity (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    BranchID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    DayHour decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE PM_spProductivity_Load @BranchID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor FROM PM_tblProductivity D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.BranchID = @BranchID) ORDER BY D.iRow
GO
-- The material lines of every norm with their product (PM_frmProductionNormEdit); @Where is the grid's " WHERE ..." on
-- alias N.
CREATE PROCEDURE PM_spProductionNormEdit_Load @Where nvarchar(max) = ''
AS
    EXEC ('SELECT N.* FROM (SELECT M.RowID, M.MRowID, N.FItemID, F.ItemName AS FItemName, N.FColorID, N.FItemSize, M.MItemID, I.ItemName, I.InvUMID, '
        + 'M.MColorID, M.MItemSize, M.Factor, M.InvQty, M.VolQty, M.iRow FROM PM_tblProductionNormMaterial M INNER JOIN PM_tblProductionNorm N '
        + 'ON N.MRowID = M.MRowID LEFT JOIN CF_tblItemList F ON F.ItemID = N.FItemID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID) AS N'
        + ISNULL(@Where, '') + ' ORDER BY N.FItemID, N.iRow')
GO
-- An order's products and materials with what was received and issued for it from @Date1 to @Date2 (PC, OC).
CREATE PROCEDURE PM_spProductionComparedF_Load @PMMRowID nvarchar(50), @Date1 datetime = NULL, @Date2 datetime = NULL
AS
    SELECT F.RowID, F.FItemID, I.ItemName, I.InvUMID, F.FColorID, F.FItemSize, F.InvQty,
        ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMFRowID = F.RowID AND H.DocumentDate BETWEEN ISNULL(@Date1, H.DocumentDate) AND ISNULL(@Date2, H.DocumentDate)), 0) AS InvQtyPF
    FROM PM_tblProductionOrderF F LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE (F.MRowID = @PMMRowID) ORDER BY F.iRow
GO
CREATE PROCEDURE PM_spProductionComparedM_Load @PMMRowID nvarchar(50), @Date1 datetime = NULL, @Date2 datetime = NULL
AS
    SELECT M.RowID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID, M.MItemSize, M.InvQty,
        ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E INNER JOIN PM_tblProductionMExport H ON H.MRowID = E.MRowID
            WHERE E.PMMRowID = @PMMRowID AND E.ItemID = M.MItemID AND H.DocumentDate BETWEEN ISNULL(@Date1, H.DocumentDate) AND ISNULL(@Date2, H.DocumentDate)), 0) AS InvQtyME
    FROM PM_tblProductionOrderM M LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID WHERE (M.MRowID = @PMMRowID) ORDER BY M.iRow
GO
-- The approved (iApp 2), unlocked production norms of a product, colour and size (021 PM_BOMCheck, MenuAll.JS_OpenPN);
-- a norm @MRowID itself is left out.
CREATE PROCEDURE PM_spProductionNorm_Verified @MRowID nvarchar(50) = '', @FItemID nvarchar(50), @FColorID nvarchar(50) = '', @FItemSize int = 0
AS
    SELECT MRowID, FItemID, FColorID, FItemSize, MemoVN FROM PM_tblProductionNorm
    WHERE (FItemID = @FItemID) AND (ISNULL(FColorID, '') = ISNULL(@FColorID, '')) AND (FItemSize = ISNULL(@FItemSize, 0))
        AND (iApp = 2) AND (IsLocked = 0) AND (MRowID <> ISNULL(@MRowID, ''))
    ORDER BY CreatedDate DESC
GO
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post) of the processed goods received (OF) dated @Date1..@Date2:
-- their cost from the lines' other account to the stock account, the processing fee (to ExpAcctID, else the stock account)
-- and its VAT billed to the debt account. Through GJ_spJournalEntry_Write.
CREATE PROCEDURE PM_spProductionFinished_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'PM') AS SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, CONVERT(datetime, NULL) AS DueDate, iData, iApp, iStatus, IsLocked, CreatorID
    INTO #H FROM PM_tblProductionFinished
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID + '.1' AS RowID, D.InvAcctID AS DrAcctID, D.OffAcctID AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        D.CostAmt AS BaseAmt, D.CostAmt AS OrglAmt, V.OrglID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID,
        D.Remarks, D.iRow * 3 - 2 AS iRow
    INTO #L FROM PM_tblProductionFinished V INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.2', CASE WHEN ISNULL(D.ExpAcctID, '') = '' THEN D.InvAcctID ELSE D.ExpAcctID END, V.DebtAcctID,
        V.ObjectID, NULL, D.BaseAmtBefVAT, D.BaseAmtBefVAT, V.OrglID, V.JobID, V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID,
        D.Remarks, D.iRow * 3 - 1
    FROM PM_tblProductionFinished V INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO #L SELECT D.MRowID, D.RowID + '.3', V.VATAcctID, V.DebtAcctID, V.ObjectID, NULL, D.BaseAmtVAT, D.BaseAmtVAT, V.OrglID, V.JobID,
        V.CostID, V.ACode1ID, V.ACode2ID, V.ACode3ID, V.ACode4ID, V.ACode5ID, D.Remarks, D.iRow * 3
    FROM PM_tblProductionFinished V INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = V.MRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H) AND V.IsNoneVAT = 0
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
-- The production of a sales order (032 SO_ContextMenu; 028 PM_rptProductionSOS): for each order line the products
-- ordered into production (PM_tblProductionOrderF) and finished (PM_tblProductionFinishedF); the materials those
-- production orders take (SOM); the production plan (SMF) and production orders (SMO) lines of the order and the
-- purchase order lines bought for it (SME).
CREATE PROCEDURE PM_rptProductionSOF @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '', @ObjectID nvarchar(50) = '%',
    @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iOption tinyint = 9, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.SOID, L.SODate, L.CusObjectID, L.ObjectName, L.ItemID, L.ItemName, L.InvUMID, L.InvQty,
        ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.SODRowID = L.SODRowID), 0) AS InvQtyPM,
        ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionFinishedF F INNER JOIN PM_tblProductionOrderF P ON P.RowID = F.PMFRowID
            WHERE P.SODRowID = L.SODRowID), 0) AS InvQtyPF, L.InvQtySI
    INTO #rpt
    FROM SI_vwSellingOrderLine L
    WHERE (ISNULL(@iOption, 0) = 9 AND L.SOID = @SOID) OR (ISNULL(@iOption, 0) <> 9
        AND L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID') AND L.SODate >= @Date1
        AND L.SODate < DATEADD(day, 1, @Date2) AND ISNULL(L.CusObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%') AND ISNULL(L.ItemID, '') LIKE ISNULL(@ItemID, '%'))
    ORDER BY L.SODate, L.SOID, L.ItemID
    EXEC SI_spReportOut @OutputName, '_PM_tmpProductionSOF'
END
GO
CREATE PROCEDURE PM_rptProductionSOM @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50) = '', @ObjectID nvarchar(50) = '%',
    @CreatorID nvarchar(50) = '%', @ItemID nvarchar(50) = '%', @iOption tinyint = 9, @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, P.DocumentID AS PMID, P.DocumentDate AS PMDate, M.FItemID, M.MItemID, I.ItemName, I.InvUMID, M.InvQty, M.VolQty
    INTO #rpt
    FROM PM_tblProductionOrderM M INNER JOIN PM_tblProductionOrder P ON P.MRowID = M.MRowID INNER JOIN SI_tblSellingOrder S ON S.MRowID = M.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE S.MRowID IN (SELECT L.MRowID FROM SI_vwSellingOrderLine L WHERE (ISNULL(@iOption, 0) = 9 AND L.SOID = @SOID) OR (ISNULL(@iOption, 0) <> 9
            AND L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID') AND L.SODate >= @Date1
            AND L.SODate < DATEADD(day, 1, @Date2) AND ISNULL(L.CusObjectID, '') LIKE ISNULL(@ObjectID, '%') AND ISNULL(L.CreatorID, '') LIKE ISNULL(@CreatorID, '%')))
        AND ISNULL(M.MItemID, '') LIKE ISNULL(@ItemID, '%')
    ORDER BY S.DocumentID, P.DocumentDate, M.iRow
    EXEC SI_spReportOut @OutputName, '_PM_tmpProductionSOM'
END
GO
CREATE PROCEDURE PM_rptProductionOrderSMF @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, P.DocumentID AS PPID, P.DocumentDate AS PPDate, F.FItemID, I.ItemName, I.InvUMID, F.InvQty, F.Date1, F.Date2
    INTO #rpt
    FROM PM_tblProductionPlanF F INNER JOIN PM_tblProductionPlan P ON P.MRowID = F.MRowID INNER JOIN SI_tblSellingOrder S ON S.MRowID = F.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE S.DocumentID = @SOID ORDER BY P.DocumentDate, F.iRow
    EXEC SI_spReportOut @OutputName, '_PM_tmpProductionOrderSMF'
END
GO
CREATE PROCEDURE PM_rptProductionOrderSMO @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, P.DocumentID AS PMID, P.DocumentDate AS PMDate, P.TransID, F.FItemID, I.ItemName, I.InvUMID, F.InvQty, F.Date1, F.Date2
    INTO #rpt
    FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder P ON P.MRowID = F.MRowID INNER JOIN SI_tblSellingOrder S ON S.MRowID = F.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE S.DocumentID = @SOID ORDER BY P.DocumentDate, F.iRow
    EXEC SI_spReportOut @OutputName, '_PM_tmpProductionOrderSMO'
END
GO
CREATE PROCEDURE PM_rptProductionOrderSME @SOID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, P.DocumentID AS POID, P.DocumentDate AS PODate, P.VenObjectID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Date1, D.Date2
    INTO #rpt
    FROM PI_tblPurchasingOrderDetail D INNER JOIN PI_tblPurchasingOrder P ON P.MRowID = D.MRowID INNER JOIN SI_tblSellingOrder S ON S.MRowID = D.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE S.DocumentID = @SOID ORDER BY P.DocumentDate, D.iRow
    EXEC SI_spReportOut @OutputName, '_PM_tmpProductionOrderSME'
END
GO
-- The machines of the branch that make the item, with the hours @InvQty of it takes (PM_tblProductivity.InvQty an hour).
CREATE PROCEDURE PM_spProductivity_Get @BranchID nvarchar(50), @ItemID nvarchar(50), @InvQty decimal(28, 4)
AS
    SELECT P.MachineID, M.MachineName, P.InvQty, P.DayHour, CASE WHEN P.InvQty > 0 THEN @InvQty / P.InvQty ELSE P.WorkHour END AS WorkHour
    FROM PM_tblProductivity P LEFT JOIN CF_tblMachineList M ON M.MachineID = P.MachineID
    WHERE P.BranchID = @BranchID AND P.ItemID = @ItemID
    ORDER BY P.MachineID
GO
